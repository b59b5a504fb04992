' Maps a digital-output module's registers: outputs, per-output safe state bits, safe time, flags,
' address and baud rate, and status. SafeState and the default Flag property each read single bits
' of their registers. ParametriStampa prints the settings plus one ON or OFF line for each of five
' outputs.
Imports ZNET.Variabili
Imports ZNET.DataRec
Imports ZNET.TestiNs

Namespace Moduli

    Public Class ZDOUT : Inherits Modulo

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim lista As New System.Collections.ArrayList

            lista.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
            lista.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, IndirizzoReg.ToString))
            ' Safe time is printed as the raw register value, labelled in milliseconds.
            lista.Add(New Parametro("Safe Time (msec)", Me.Registri(NReg.SAFETIME).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.StatoSicurezza, Me(ZDOUT.EPRFLG.AttivazioneSicurezza).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.UsciteNegate, Me(ZDOUT.EPRFLG.UsciteNegate).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.TimerReset, Me(ZDOUT.EPRFLG.ResetTimer).ToString))

            Dim i As Integer
            ' Outputs 0 to 4 read SAFESTATE bits 0 to 4. Each line uses the localized label for
            ' that output index.
            For i = 0 To 4
                Dim s As String
                If Me.SafeState(i) Then
                    s = "ON"
                Else
                    s = "OFF"
                End If

                lista.Add(New Parametro(TestiLoc.Moduli.StatoSicurezzaUscita(i), s))
            Next

            Return lista
        End Function

#Region " NReg "
        ''' <summary>
        ''' Implicit indices: OUTPUT 1, SAFESTATE 2, SAFETIME 3, EPRFLG 4, BAUDR 5, STATUS 6.
        ''' </summary>
        Enum NReg As Integer
            MTYPEVERS
            OUTPUT
            SAFESTATE
            SAFETIME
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
        ''' Explicit flag-register bit positions; bits 1 and 5 have no name.
        ''' </summary>
        Public Enum EPRFLG As Integer
            UsciteNegate = 0
            RitardoRisposta = 2
            ParitàAttiva = 3
            ParitàDispari = 4
            ResetTimer = 6
            AttivazioneSicurezza = 7
        End Enum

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

        ''' <summary>
        ''' Output i maps straight to bit i of SAFESTATE, with no range check here.
        ''' </summary>
        Public Property SafeState(ByVal i As Integer) As Boolean
            Get
                Return Me.Registri(NReg.SAFESTATE)(i)
            End Get
            Set(ByVal Value As Boolean)
                Me.Registri(NReg.SAFESTATE)(i) = Value
            End Set
        End Property
    End Class

End Namespace
