' Models a Z4RTD2 four-channel input module on top of Modulo, reading and writing slices of its
' NReg-indexed register array. Most members take a channel index from 0 to 3, checked by
' checkChannelNumber, and derive a register or bit from it. Status flags sit in blocks of four per
' error kind, integer readings and per-channel settings sit in consecutive registers, and float
' readings take two registers per channel. Bit fields shared with other settings are rewritten
' keeping the untouched bits, so address, parity, baud rate and filter can be changed one at a
' time.
Imports System
Imports System.Collections
Imports Landador.Utils

Namespace Moduli
    Public Class Z4RTD2
        Inherits Modulo
        ''' <summary>
        ''' Register indices in device order; the regC comments count from 1, so index n is
        ''' regC(n+1).
        ''' </summary>
        Public Enum NReg
            MACHINE_ID = 0                  ' regC1
            STATUS_INP                      ' regC2
            CHAN1_DEC                       ' regC3
            CHAN2_DEC                       ' regC4
            CHAN3_DEC                       ' regC5
            CHAN4_DEC                       ' regC6
            CHAN1_FLOAT_M                   ' regC7
            CHAN1_FLOAT_L                   ' regC8
            CHAN2_FLOAT_M                   ' regC9
            CHAN2_FLOAT_L                   ' regC10
            CHAN3_FLOAT_M                   ' regC11
            CHAN3_FLOAT_L                   ' regC12
            CHAN4_FLOAT_M                   ' regC13
            CHAN4_FLOAT_L                   ' regC14
            CHAN1_WIRE                      ' regC15
            CHAN2_WIRE                      ' regC16
            CHAN3_WIRE                      ' regC17
            CHAN4_WIRE                      ' regC18
            ERR_CH1_CH2                     ' regC19
            ERR_CH3_CH4                     ' regC20
            RESET                           ' regC21
            ADDR                            ' regC22
            BAUDR                           ' regC23
            CONFIG_CH1                      ' regC24
            CONFIG_CH2                      ' regC25
            CONFIG_CH3                      ' regC26
            CONFIG_CH4                      ' regC27
            AUX_SETTINGS                    ' regC28
            VAL_FAULT_1                     ' regC29
            VAL_FAULT_2                     ' regC30
            VAL_FAULT_3                     ' regC31
            VAL_FAULT_4                     ' regC32
        End Enum

        ''' <summary>
        ''' Rejects channel indices outside 0 to 3 with a plain Exception; every getter that takes a
        ''' channel calls it first.
        ''' </summary>
        Private Sub checkChannelNumber(ByVal i As Integer)
            If i < 0 OrElse i > 3 Then
                Throw New System.Exception("Canale sbagliato!")
            End If
        End Sub

        ''' <summary>
        ''' STATUS_INP holds four flags per channel in blocks: bits 0-3 init errors, 4-7
        ''' communication, 8-11 sensor, 12-15 channel faults, so channel 2's sensor fault is bit 10.
        ''' </summary>
        Default Public ReadOnly Property ErroreInit(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                Return Registri(NReg.STATUS_INP)(i)
            End Get
        End Property

        ReadOnly Property ErroreComunicazione(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                Return Registri(NReg.STATUS_INP)(4 + i)
            End Get
        End Property

        ReadOnly Property SensoreGuasto(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                Return Registri(NReg.STATUS_INP)(8 + i)
            End Get
        End Property

        ReadOnly Property CanaleGuasto(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                Return Registri(NReg.STATUS_INP)(12 + i)
            End Get
        End Property

        ReadOnly Property MisuraCanale(ByVal i As Integer) As Short
            Get
                checkChannelNumber(i)

                ' Integer readings are consecutive from CHAN1_DEC, so channel i is register 2 + i.
                Return Registri(NReg.CHAN1_DEC + i).Valore
            End Get
        End Property

        ReadOnly Property MisuraCanaleF(ByVal i As Integer) As Single
            Get
                checkChannelNumber(i)

                ' Each channel has an _M/_L pair, two registers further per channel: channel 2
                ' reads _L from 7 + 4 = 11 (CHAN3_FLOAT_L) and _M from 10, passing the _L register
                ' first.
                Return Converter.Shorts_To_Single(Registri(NReg.CHAN1_FLOAT_L + 2 * i).Valore, Registri(NReg.CHAN1_FLOAT_M + 2 * i).Valore)
            End Get
        End Property

        ReadOnly Property MisuraFiloConnessione(ByVal i As Integer) As Integer
            Get
                checkChannelNumber(i)

                ' Wire readings are consecutive from CHAN1_WIRE (14).
                Return Registri(NReg.CHAN1_WIRE + i).Valore
            End Get
        End Property

        ReadOnly Property ErroreCanale(ByVal i As Integer, ByVal err As Integer) As Boolean
            Get
                checkChannelNumber(i)

                ' Two channels share each error register: channels 0 and 2 use the high byte (bit
                ' 8 + err), channels 1 and 3 the low byte (bit err), so channel 2 with err 1 reads
                ' bit 9 of ERR_CH3_CH4. err is not checked here and should stay 0 to 7 to remain
                ' inside its byte.
                Select Case i
                    Case 0
                        Return Registri(NReg.ERR_CH1_CH2)(8 + err)
                    Case 1
                        Return Registri(NReg.ERR_CH1_CH2)(err)
                    Case 2
                        Return Registri(NReg.ERR_CH3_CH4)(8 + err)
                    Case 3
                        Return Registri(NReg.ERR_CH3_CH4)(err)
                    Case Else
                        Return False
                End Select
            End Get
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' The address is the ADDR high byte; parity is the low two bits of its low byte.
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property

        Public Property Parità() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                ' The upper six bits of the low byte are kept: with low byte 13 and value 2,
                ' preserve is 3 and the byte becomes 3 * 4 + 2 = 14.
                Dim preserve As Integer = Registri(NReg.ADDR).LoByte \ 4
                Me.Registri(NReg.ADDR).LoByte = CByte(Value + preserve * 4)
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                ' The baud rate ID is only the low two bits of the BAUDR high byte, 0 to 3; the
                ' setter rebuilds the byte keeping the upper six bits.
                Return Registri(NReg.BAUDR).HiByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim preserve As Integer = Registri(NReg.BAUDR).HiByte \ 4
                Me.Registri(NReg.BAUDR).HiByte = CByte(Value + preserve * 4)
            End Set
        End Property

        Public Property RitardoComunicazione() As Integer

            Get
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' Reports the index of the RESET register (20) as the status register.
                Return NReg.RESET
            End Get
        End Property

        Property Filtro(ByVal i As Integer) As Integer
            Get
                checkChannelNumber(i)

                ' The filter setting is the low two bits of the channel's CONFIG low byte; CONFIG
                ' registers are consecutive from CONFIG_CH1 (23).
                Return Registri(NReg.CONFIG_CH1 + i).LoByte Mod 4
            End Get
            Set(ByVal value As Integer)
                checkChannelNumber(i)

                Dim preserve As Integer = Registri(NReg.CONFIG_CH1 + i).LoByte \ 4
                Registri(NReg.CONFIG_CH1 + i).LoByte = CByte(value + preserve * 4)
            End Set
        End Property

        Property Reiezione60Hz(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                ' Bits 3, 4 and 5 of each CONFIG register hold the three Boolean options of this
                ' and the next two properties.
                Return Registri(NReg.CONFIG_CH1 + i)(3)
            End Get
            Set(ByVal value As Boolean)
                checkChannelNumber(i)

                Registri(NReg.CONFIG_CH1 + i)(3) = value
            End Set
        End Property

        Property Compensazione3File(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                Return Registri(NReg.CONFIG_CH1 + i)(4)
            End Get
            Set(ByVal value As Boolean)
                checkChannelNumber(i)

                Registri(NReg.CONFIG_CH1 + i)(4) = value
            End Set
        End Property

        Property MisuraInOhm(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                Return Registri(NReg.CONFIG_CH1 + i)(5)
            End Get
            Set(ByVal value As Boolean)
                checkChannelNumber(i)

                Registri(NReg.CONFIG_CH1 + i)(5) = value
            End Set
        End Property

        Property TipoSensore(ByVal i As Integer) As Integer
            Get
                checkChannelNumber(i)

                ' Sensor type is bits 6 and 7 of the low byte, so the shift yields 0 to 3.
                Return CByte(Registri(NReg.CONFIG_CH1 + i).LoByte >> 6)
            End Get
            Set(ByVal value As Integer)
                checkChannelNumber(i)


                ' The value is clamped to 0 to 3 before it is split into bits, so 5 becomes 3 and
                ' sets both bits 6 and 7.
                If value < 0 Then value = 0
                If value > 3 Then value = 3

                Registri(NReg.CONFIG_CH1 + i)(6) = Converter.GetBit(value, 0)
                Registri(NReg.CONFIG_CH1 + i)(7) = Converter.GetBit(value, 1)
            End Set
        End Property

        Property AzioneFault(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)

                ' Fault action bits run in reverse order: channel 0 is bit 3 of AUX_SETTINGS and
                ' channel 3 is bit 0.
                Return Registri(NReg.AUX_SETTINGS)(3 - i)
            End Get
            Set(ByVal value As Boolean)
                checkChannelNumber(i)

                Registri(NReg.AUX_SETTINGS)(3 - i) = value
            End Set
        End Property


        Property LowWord_HighWord() As Boolean
            Get
                ' Bit 15 of AUX_SETTINGS, shared by all channels.
                Return Registri(NReg.AUX_SETTINGS)(15)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.AUX_SETTINGS)(15) = Value
            End Set
        End Property

        Property ValoreFault(ByVal i As Integer) As Short
            Get
                checkChannelNumber(i)

                ' Fault values are consecutive from VAL_FAULT_1 (28).
                Return Registri(NReg.VAL_FAULT_1 + i).Valore
            End Get
            Set(ByVal value As Short)
                Registri(NReg.VAL_FAULT_1 + i).Valore = value
            End Set
        End Property

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            ' No print parameters are defined, so the list is always empty.
            Dim l As New ArrayList
            Return l
        End Function
    End Class

End Namespace
