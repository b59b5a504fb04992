' Describes an eight-channel analog input module whose registers follow NReg order. That order is
' status, eight measurement registers (CH1NM = 2 to CH8NM = 9), calibration, two system registers,
' and then one seven-register block per channel starting at ISM1 = 13. Communication settings are
' packed by byte into SYSEPROM1 and SYSEPROM2, and per-channel options are flags in each block's
' CHFLAGS register. GetScalatura turns a measurement register into its IST/FST scaling pair.
' Channel numbers in the indexed properties are 1-based and range-checked.
Namespace Moduli

    Public Class Z8AI
        Inherits Modulo

        Public Enum NReg
            MTYPEVERS
            STATUS
            CH1NM
            CH2NM
            CH3NM
            CH4NM
            CH5NM
            CH6NM
            CH7NM
            CH8NM

            CAL

            SYSEPROM1
            SYSEPROM2

            ISM1
            FSM1
            IST1
            FST1
            FLTVALUE1
            CHFLAGS1
            CALCOUNT1
            ISM2
            FSM2
            IST2
            FST2
            FLTVALUE2
            CHFLAGS2
            CALCOUNT2
            ISM3
            FSM3
            IST3
            FST3
            FLTVALUE3
            CHFLAGS3
            CALCOUNT3
            ISM4
            FSM4
            IST4
            FST4
            FLTVALUE4
            CHFLAGS4
            CALCOUNT4
            ISM5
            FSM5
            IST5
            FST5
            FLTVALUE5
            CHFLAGS5
            CALCOUNT5
            ISM6
            FSM6
            IST6
            FST6
            FLTVALUE6
            CHFLAGS6
            CALCOUNT6
            ISM7
            FSM7
            IST7
            FST7
            FLTVALUE7
            CHFLAGS7
            CALCOUNT7
            ISM8
            FSM8
            IST8
            FST8
            FLTVALUE8
            CHFLAGS8
            CALCOUNT8

        End Enum

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 10
            End Get
        End Property

        ' ****************************************
        ' *** Registro di Comunicazione ***
        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' SYSEPROM1 packs the address (HiByte) with the parity (low two bits of LoByte).
                ' SYSEPROM2 packs the baud rate (HiByte) with RitardoComunicazione (LoByte).
                Return Registri(NReg.SYSEPROM1).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SYSEPROM1).HiByte = Value
            End Set
        End Property
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.SYSEPROM2).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SYSEPROM2).HiByte = Value
            End Set
        End Property
        ''' <summary>
        ''' The setter keeps the LoByte bits above bit 1. For example, LoByte 6 gives u = 1, and
        ''' setting 3 writes 3 + 4 = 7. Value must be 0 to 3.
        ''' </summary>
        Public Property Parity() As Integer
            Get
                Return Registri(NReg.SYSEPROM1).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim u As Integer = Registri(NReg.SYSEPROM1).LoByte \ 4
                Registri(NReg.SYSEPROM1).LoByte = (Value + (u * 4))
            End Set
        End Property
        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.SYSEPROM2).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SYSEPROM2).LoByte = Value
            End Set
        End Property

        ' *** Modo di Funzionamento ***
        Public Property Mode(ByVal i As Integer) As Boolean
            Get
                ' Channels are 1-based, and each block is seven registers, so channel i's flags
                ' sit at CHFLAGS1 (18) + 7 × (i - 1); channel 3, for example, is at 32. Numbers
                ' outside 1 to 8 throw with the localised channel-number message.
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(0)
            End Get
            Set(ByVal Value As Boolean)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(0) = Value
            End Set
        End Property
        ''' <summary>
        ''' The CHFLAGS layout used by these properties is: flag 0 Mode, 1 CM, bits 2 and 3 Prec, 4
        ''' CMFLTEN, 5 CMFLT, 6 DIFF and 7 ACTIVE.
        ''' </summary>
        Public Property CM(ByVal i As Integer) As Boolean
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(1)
            End Get
            Set(ByVal Value As Boolean)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(1) = Value
            End Set
        End Property
        ''' <summary>
        ''' Prec is the two-bit field at bits 2 and 3 of the channel's CHFLAGS register.
        ''' </summary>
        Public Property Prec(ByVal i As Integer) As Integer
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return (Registri(NReg.CHFLAGS1 + (7 * (i - 1))).Valore >> 2) And 3
            End Get
            Set(ByVal Value As Integer)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                ' Only the low two bits of Value count, so 5 is stored as 1. They are shifted into
                ' bits 2 and 3 (mask 12).
                Value = (Value And 3) << 2
                ' Clearing bits 2 and 3 first lets the addition act as an OR. For example, Valore
                ' 129 with Value 2 gives 129 + 8 = 137, which reads back as 2 while bits 0 and 7
                ' keep their state.
                Dim vOld As Integer = Registri(NReg.CHFLAGS1 + (7 * (i - 1))).Valore And Not 12
                Registri(NReg.CHFLAGS1 + (7 * (i - 1))).Valore = CType(vOld + Value, Short)
            End Set
        End Property
        Public Property CMFLTEN(ByVal i As Integer) As Boolean
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(4)
            End Get
            Set(ByVal Value As Boolean)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(4) = Value
            End Set
        End Property
        Public Property CMFLT(ByVal i As Integer) As Boolean
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(5)
            End Get
            Set(ByVal Value As Boolean)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(5) = Value
            End Set
        End Property
        Public Property DIFF(ByVal i As Integer) As Boolean
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(6)
            End Get
            Set(ByVal Value As Boolean)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(6) = Value
            End Set
        End Property
        Public Property ACTIVE(ByVal i As Integer) As Boolean
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(7)
            End Get
            Set(ByVal Value As Boolean)
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Registri(NReg.CHFLAGS1 + (7 * (i - 1)))(7) = Value
            End Set
        End Property

        ''' <summary>
        ''' STATUS flags 0 to 7 are the per-channel errors, so channel 1 reads flag 0. Flag 15 is
        ''' read separately by ERRLAMP.
        ''' </summary>
        Public ReadOnly Property CMERR(ByVal i As Integer) As Boolean
            Get
                If (i < 1) Or (i > 8) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)

                Return Registri(NReg.STATUS)(i - 1)
            End Get
        End Property
        Public ReadOnly Property ERRLAMP() As Boolean
            Get
                Return Registri(NReg.STATUS)(15)
            End Get
        End Property

        ' *** Scalatura ***
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            Dim numScale As Integer


            ' Only CH1NM to CH8NM (2 to 9) have scaling. The offset here is 0-based, unlike the
            ' 1-based properties: varNumber 4 gives numScale 2 and reads IST3 (29) and FST3 (30).
            ' Other registers report isOk False with zero limits.
            If (varNumber >= NReg.CH1NM) AndAlso (varNumber < (NReg.CH1NM + 8)) Then

                numScale = varNumber - NReg.CH1NM

                isOk = True
                valIS = Registri(NReg.IST1 + (7 * numScale)).Valore
                valFS = Registri(NReg.FST1 + (7 * numScale)).Valore
            Else
                isOk = False
                valIS = 0
                valFS = 0
            End If

        End Sub


    End Class

End Namespace
