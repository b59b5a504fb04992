' Maps a digital-input module's registers: input totals, filter time, flags, address and baud
' rate, and status. Flag bits are read and written through the default Flag property keyed by
' EPRFLG. ParametriStampa prints baud rate, address, filter time and two of the flags.
Imports ZNET.DataRec
Imports ZNET.TestiNs

Namespace Moduli
    Public Class ZDIN : Inherits Modulo

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim lista As New System.Collections.ArrayList

            lista.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
            lista.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, Me.IndirizzoReg.ToString))
            ' The filter time is printed as the raw register value.
            lista.Add(New Parametro(TestiLoc.Moduli.TempoFiltro, Me.Registri(NReg.FILTER).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.LetturaVeloceIngresso5, Me(EPRFLG.LetturaVeloce).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.IngressiNegati, Me(ZDIN.EPRFLG.IngressiInvertiti).ToString))

            Return lista
        End Function

#Region " NReg "
        ''' <summary>
        ''' Implicit indices: TOTAL1 to TOTAL5 are 2 to 6, FILTER 7, EPRFLG 8, BAUDR 9, STATUS 10.
        ''' Unlike the analog maps, BAUDR comes after EPRFLG.
        ''' </summary>
        Enum NReg As Integer
            MTYPEVERS
            OVERFLOWINPUT
            TOTAL1
            TOTAL2
            TOTAL3
            TOTAL4
            TOTAL5
            FILTER
            EPRFLG
            BAUDR
            STATUS
        End Enum
#End Region

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Me.Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).LoByte = CByte(Value)
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                Return Me.Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).HiByte = CByte(Value)
            End Set
        End Property

#Region " EPRFLG "
        ''' <summary>
        ''' Explicit bit positions in the EPRFLG register; bit 6 has no name.
        ''' </summary>
        Public Enum EPRFLG As Integer
            IngressiInvertiti = 0
            ConteggioIndietro = 1
            RitardoRisposta = 2
            ParitàAttiva = 3
            ParitàDispari = 4
            AutoAzzeramento = 5
            LetturaVeloce = 7
        End Enum

        ''' <summary>
        ''' This is the default property, so Me(EPRFLG.LetturaVeloce) reads bit 7 of the register at
        ''' index 8.
        ''' </summary>
        Default Public Property Flag(ByVal f As EPRFLG) As Boolean
            Get
                Return Me.Registri(NReg.EPRFLG)(f)
            End Get
            Set(ByVal Value As Boolean)
                Me.Registri(NReg.EPRFLG)(f) = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()

        End Sub

#End Region
    End Class

End Namespace
