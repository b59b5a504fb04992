' Maps the registers of an analog-input PID controller module. It shares register positions 0 to 8
' with the ZDAQ map (input, scaling, trims, address and baud rate) and adds a timeout, PID tuning
' registers, output limits and the computed output. Flags are reached through the default Flag
' property keyed by EPRFLG, and status bits through fixed read-only properties. GetScalatura
' exposes the user scale for one variable number, and ParametriStampa prints the input settings, a
' blank separator, then a PID section.
Imports ZNET.DataRec
Imports ZNET.TestiNs

Namespace Moduli
    Public Class ZPID : Inherits Modulo

        ''' <summary>
        ''' Results return through ByRef. 19 is also VALUT's position in this NReg, just as 10 is in
        ''' ZDAQ's; any other number yields isOk False and zero ends.
        ''' </summary>
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            If varNumber = 19 Then      ' Segnala che la variabile è "mappata" sui registri dei valori di scala
                isOk = True
                valIS = Registri(NReg.ISCALA).Valore
                valFS = Registri(NReg.FSCALA).Valore
            Else
                isOk = False
                valIS = 0
                valFS = 0
            End If
        End Sub

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim lista As New System.Collections.ArrayList

            lista.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
            lista.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, Me.IndirizzoReg.ToString))
            ' TipoIngresso is already zero-based here and is used directly as an index into
            ' Costante.IngressiAnalogici.
            lista.Add(New Parametro(TestiLoc.Moduli.TipoIngresso, Costante.IngressiAnalogici(Me.TipoIngresso).Nome))
            lista.Add(New Parametro(TestiLoc.Moduli.FiltroIngresso, GetNomeFromID(Config.Tabelle.FiltroIngressoAnalogico, Me.Filtro)))

            lista.Add(New Parametro(TestiLoc.Moduli.InizioScala, Me.Registri(NReg.ISCAM).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.FondoScala, Me.Registri(NReg.FSCAM).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.InizioScalaUtente, Me.Registri(NReg.ISCALA).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.FondoScalaUtente, Me.Registri(NReg.FSCALA).Valore.ToString))
            lista.Add(New Parametro("Span", Me.Registri(NReg.STRIM).Valore.ToString))
            lista.Add(New Parametro("Zero", Me.Registri(NReg.ZTRIM).Valore.ToString))

            lista.Add(New Parametro(TestiLoc.Moduli.EstrazioneRadice, Me(EPRFLG.EstrazioneRadice).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.BurnOutPos, Me(EPRFLG.RotturaSensore).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.PT1004Fili, Me(EPRFLG.QuattroFili).ToString))
            lista.Add(New Parametro("Output 4..20mA", Me(EPRFLG.Output4_20).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.RipristinoRegistri, Me(EPRFLG.RipristinoRegistri).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.TimerReset, Me(EPRFLG.ResetTimer).ToString))

            ' An empty label and value act as a blank line between the input settings and the PID
            ' block. The PID heading that follows also has an empty value.
            lista.Add(New Parametro("", ""))

            lista.Add(New Parametro(TestiLoc.Moduli.ImpostazioniPID, ""))
            ' Setpoint, gain, integral and derivative times, output limits, manual reset, output
            ' and timeout are all printed as raw register values.
            lista.Add(New Parametro("Setpoint", Me.Registri(NReg.SETPOINT).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.Guadagno, Me.Registri(NReg.GAIN).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.TempoIntegrale, Me.Registri(NReg.INTTIME).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.TempoDerivativo, Me.Registri(NReg.DERTIME).Valore.ToString))
            lista.Add(New Parametro("Output Max", Me.Registri(NReg.OUTHLIM).Valore.ToString))
            lista.Add(New Parametro("Output Min", Me.Registri(NReg.OUTLLIM).Valore.ToString))
            lista.Add(New Parametro("Man Reset", Me.Registri(NReg.MANRST).Valore.ToString))
            lista.Add(New Parametro("Output", Me.Registri(NReg.OUTPUT).Valore.ToString))
            lista.Add(New Parametro("Timeout", Me.Registri(NReg.TIMEOUT).Valore.ToString))
            ' Automatic mode and reverse action come from flag bits 10 and 11, not from separate
            ' registers.
            lista.Add(New Parametro(TestiLoc.Moduli.Automatico, Me(EPRFLG.Automatico).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.AzioneInversa, Me(EPRFLG.AzioneInversa).ToString))

            Return lista
        End Function

#Region " NReg "
        ''' <summary>
        ''' Implicit indices: BAUDR 8, TIMEOUT 9, EPRFLG 10, SETPOINT 11 through OUTPUT 18, VALUT
        ''' 19, VALLIN 20, STATUS 21. Because TIMEOUT comes first, EPRFLG is at 10 here rather than
        ''' at 9 as in ZDAQ.
        ''' </summary>
        Enum NReg As Integer            ' Sono ricavati da guardando al Manuale

            MTYPEVERS

            CNFIN_TFILTRO               ' filtro ritorno (0) e tipo ingresso

            FSCAM           'fondo scala misurato
            ISCAM           'inizio scala misurato
            FSCALA          'fondo scala utente
            ISCALA          'inizio scala utente
            STRIM           'trim fondo scala
            ZTRIM           'trim zero
            BAUDR           'bit 0..7 sono indirizzo; bit da 8 a 11 sono baud rate

            TIMEOUT         'timeout in msec for automatic stopping.

            EPRFLG                 'registro flag

            SETPOINT
            GAIN            'proportional gain constant
            INTTIME         'integral time constant
            DERTIME         'derivative time constant
            MANRST          'manual reset term
            OUTHLIM         'high limit for the output
            OUTLLIM         'low limit for the output
            OUTPUT          'PID algorithm output

            VALUT
            VALLIN
            STATUS
        End Enum
#End Region

#Region " EPRFLG "
        ''' <summary>
        ''' Explicit bit positions: bits 8 to 15 all have names, but among bits 0 to 7 only bit 2
        ''' does. Unlike ZDAQ, parity bits 3 and 4 have no name here.
        ''' </summary>
        Enum EPRFLG As Integer
            RitardoRisposta = 2
            EstrazioneRadice = 8            ' Estrazione radice (TCvolt)
            RotturaSensore = 9        ' This bit is used to set the CJ burn-out direction
            Automatico = 10               ' This bit when set enables the PID output
            AzioneInversa = 11          ' This bit is used by the PID Algorithm to determine output direction
            ' (1 action Inverse, 0 direct action)
            RipristinoRegistri = 12
            Output4_20 = 13           ' This bit is used to enable the 4..20 mA analog output
            QuattroFili = 14
            ResetTimer = 15
        End Enum

        ''' <summary>
        ''' For example, Me(EPRFLG.Output4_20) reads bit 13 of the register at index 10.
        ''' </summary>
        Default Public Property Flag(ByVal f As EPRFLG) As Boolean
            Get
                Return Me.Registri(NReg.EPRFLG)(f)
            End Get
            Set(ByVal Value As Boolean)
                Me.Registri(NReg.EPRFLG)(f) = Value
            End Set
        End Property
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

        ''' <summary>
        ''' The filter is in the low byte and the input type in the high byte of CNFIN_TFILTRO, as
        ''' in ZDAQ.
        ''' </summary>
        Public Property Filtro() As Integer
            Get
                Return Me.Registri(NReg.CNFIN_TFILTRO).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.CNFIN_TFILTRO).LoByte = CByte(Value)
            End Set
        End Property

        ''' <summary>
        ''' The type is stored one-based, so a stored high byte of 1 reads as 0. Setting values
        ''' above 254 or below -1 makes CByte raise OverflowException.
        ''' </summary>
        Public Property TipoIngresso() As Integer
            Get
                Return Me.Registri(NReg.CNFIN_TFILTRO).HiByte - 1
            End Get
            Set(ByVal Value As Integer)
                ' Aggiungo 1 perchè in memoria parte da 0, mentre nei dati del prodotto parte da 1
                Me.Registri(NReg.CNFIN_TFILTRO).HiByte = CByte(Value + 1)
            End Set
        End Property

        ''' <summary>
        ''' Status bits 8 to 13 match ZDAQ's positions; bits 14 and 15 add output overflow and
        ''' underflow.
        ''' </summary>
        Public ReadOnly Property StatusErrProgrammazione() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(8)
            End Get
        End Property

        Public ReadOnly Property StatusErrInputOverflow() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(9)
            End Get
        End Property

        Public ReadOnly Property StatusErrInputUnderflow() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(10)
            End Get
        End Property

        Public ReadOnly Property StatusErrBurnOut() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(11)
            End Get
        End Property

        Public ReadOnly Property StatusErrEEPROM() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(12)
            End Get
        End Property

        Public ReadOnly Property StatusErrADConverter() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(13)
            End Get
        End Property

        Public ReadOnly Property StatusErrOutputOverflow() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(14)
            End Get
        End Property

        Public ReadOnly Property StatusErrOutputUnderflow() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(15)
            End Get
        End Property
    End Class

End Namespace
