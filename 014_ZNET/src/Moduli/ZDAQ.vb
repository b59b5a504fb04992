' Maps a single-input analog module's registers. The input type and filter are packed in one
' register, alongside measured and user scale ends, span and zero trims, a shared address and baud
' rate register, a flag register and a status register. Flag bits are reached through the default
' Flag property keyed by the EPRFLG enum, and status bits through fixed read-only properties.
' GetScalatura hands the user scale ends to callers for one variable number, and ParametriStampa
' formats the registers as label and value pairs for printing.
Imports ZNET.DataRec
Imports ZNET.TestiNs

Namespace Moduli
    Public Class ZDAQ : Inherits Modulo

        ''' <summary>
        ''' Results return through the ByRef arguments. For any variable other than 10, isOk is
        ''' False and both ends are zeroed, so no earlier values remain in them. 10 is also the
        ''' position of VALUT in NReg.
        ''' </summary>
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            If varNumber = 10 Then      ' Segnala che la variabile è "mappata" sui registri dei valori di scala
                isOk = True
                ' The start comes from ISCALA and the end from FSCALA, the user scale, not the
                ' measured ISCAM and FSCAM.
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
            ' TipoIngresso is already converted to zero-based, so it indexes
            ' Costante.IngressiAnalogici directly.
            lista.Add(New Parametro(TestiLoc.Moduli.TipoIngresso, Costante.IngressiAnalogici(Me.TipoIngresso).Nome))
            lista.Add(New Parametro(TestiLoc.Moduli.FiltroIngresso, GetNomeFromID(Config.Tabelle.FiltroIngressoAnalogico, Me.Filtro)))

            lista.Add(New Parametro(TestiLoc.Moduli.InizioScala, Me.Registri(NReg.ISCAM).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.FondoScala, Me.Registri(NReg.FSCAM).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.InizioScalaUtente, Me.Registri(NReg.ISCALA).Valore.ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.FondoScalaUtente, Me.Registri(NReg.FSCALA).Valore.ToString))
            lista.Add(New Parametro("Span", Me.Registri(NReg.STRIM).Valore.ToString))
            lista.Add(New Parametro("Zero", Me.Registri(NReg.ZTRIM).Valore.ToString))

            ' Me(...) goes through the default Flag property and reads the EPRFLG bit named by the
            ' enum value, e.g. bit 8 for root extraction.
            lista.Add(New Parametro(TestiLoc.Moduli.EstrazioneRadice, Me(EPRFLG.EstrazioneRadice).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.BurnOutPos, Me(EPRFLG.RotturaSensore).ToString))
            lista.Add(New Parametro(TestiLoc.Moduli.PT1004Fili, Me(EPRFLG.QuattroFili).ToString))

            Return lista
        End Function

#Region " NReg "
        ''' <summary>
        ''' Implicit values from 0 give the indices: CNFIN_TFILTRO 1, FSCALA 4, ISCALA 5, BAUDR 8,
        ''' EPRFLG 9, STATUS 12. Reordering members moves every register after the change.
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

            EPRFLG                 'registro flag

            VALUT

            VALLIN

            STATUS

        End Enum
#End Region

#Region " EPRFLG "
        ''' <summary>
        ''' Values are explicit bit positions in the flag register because the used bits are sparse.
        ''' Bits not listed here have no named accessor.
        ''' </summary>
        Enum EPRFLG As Integer
            RitardoRisposta = 2
            ParitàAttiva = 3
            ParitàDispari = 4
            EstrazioneRadice = 8            ' Estrazione radice (TCvolt)
            RotturaSensore = 9        ' This bit is used to set the CJ burn-out direction
            QuattroFili = 14
        End Enum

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
        ''' The filter code is the low byte of CNFIN_TFILTRO; the input type shares the high byte.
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
        ''' The type is stored one-based in the high byte, so a stored 3 reads as 2 and setting 2
        ''' writes 3. Setting values below -1 or above 254 makes CByte raise OverflowException.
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
        ''' Status bits 8 to 13 each have their own property; these positions differ from Z4TC's.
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
    End Class


End Namespace
