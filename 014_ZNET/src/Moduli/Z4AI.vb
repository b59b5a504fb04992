' Register maps for four device types, each a subclass of Modulo that turns bits, bytes and whole
' values of the inherited Registri collection into typed properties. Each class lists its register
' indices in an NReg enum and reports its status register through StatusRegister. It places the
' bus address and baud-rate ID inside its registers through IndirizzoReg and BaudRate.
' ParametriStampa reads the same registers to build an ArrayList of label/value Parametro pairs.
' Where present, GetScalatura maps a variable number to a channel's start and full-scale
' registers.
Imports Landador.Testi
Imports ZNET.TestiNs

Namespace Moduli
    ''' <summary>
    ''' Four-channel module whose configuration flags live in EPRFLG and whose channel errors live
    ''' in STATUS.
    ''' </summary>
    Public Class Z4AI
        Inherits Modulo


#Region "Registry definitions"
        ''' <summary>
        ''' Members take implicit values 0, 1, 2… and each value is used directly as the register
        ''' index, so inserting or reordering members shifts every register after it (STATUS is 15,
        ''' UCH1 is 20).
        ''' </summary>
        Public Enum NReg
            MTYPEVERS
            BAUDR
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
            NCH1
            NCH2
            NCH3
            NCH4
            UCH1
            UCH2
            UCH3
            UCH4
        End Enum
#End Region

#Region "Pubblici"
        ''' <summary>
        ''' Each STATUS flag is one Boolean read by bit index from the register; programming error
        ''' is bit 3 and EEPROM error is bit 2.
        ''' </summary>
        Public ReadOnly Property StatusErrProgrammazione As Boolean
            Get
                Return Registri(NReg.STATUS)(3)
            End Get
        End Property
        Public ReadOnly Property StatusErrEEPROM As Boolean
            Get
                Return Registri(NReg.STATUS)(2)
            End Get
        End Property
        ''' <summary>
        ''' Channel i (0-based) uses a pair of STATUS bits, overflow at 6 + 2i and underflow right
        ''' after it, so channel 0 uses bits 6/7 and channel 3 uses bits 12/13; being Default, Me(i)
        ''' resolves here.
        ''' </summary>
        Default Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(6 + 2 * i)
            End Get
        End Property
        Public ReadOnly Property StatusErrInputUnderflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(7 + 2 * i)
            End Get
        End Property
        ''' <summary>
        ''' Labels are localized text; the baud rate is printed as the value Config.IDToBaudrate
        ''' gives for the stored ID, not the raw ID.
        ''' </summary>
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim res As ArrayList
            Dim n As Integer
            Dim s As Short

            res = New ArrayList
            res.Add(New Parametro("Baud Rate", Config.IDToBaudrate(BaudRate).ToString))
            res.Add(New Parametro(TestiComuni.Indirizzo, IndirizzoReg.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.VelocitaX2, RaddoppioVelocità.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, RitardoRisposta.ToString))
            ' Channels print 1-based while registers are indexed from ISCALE1 + 0; each value is
            ' narrowed to Short before printing.
            For n = 0 To 3
                s = Registri(NReg.ISCALE1 + n).Valore
                res.Add(New Parametro(TestiLoc.Moduli.InizioScalaCanale & (n + 1).ToString, s.ToString))
            Next
            For n = 0 To 3
                s = Registri(NReg.FSCALE1 + n).Valore
                res.Add(New Parametro(TestiLoc.Moduli.FondoScalaCanale & (n + 1).ToString, s.ToString))
            Next
            ' The filter register holds an ID that Config.GetNomeFromID turns into a display name
            ' from the analog-input filter table.
            For n = 0 To 3
                res.Add(New Parametro(TestiLoc.Moduli.FiltroIngressoCanale & (n + 1).ToString, Config.GetNomeFromID(Config.Tabelle.FiltroIngressoAnalogico, Registri(NReg.INFILT1 + n).Valore)))
            Next

            Return res
        End Function
#End Region

#Region "Read & Write mode only registers"
        ''' <summary>
        ''' EPRFLG bits 1–4 each back one Boolean setting; setters change only their own bit.
        ''' </summary>
        Public Property RaddoppioVelocità As Boolean
            Get
                Return Registri(NReg.EPRFLG)(1)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(1) = Value
            End Set
        End Property
        Public Property RitardoRisposta As Boolean
            Get
                Return Registri(NReg.EPRFLG)(2)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(2) = Value
            End Set
        End Property
        Public Property ParitàAttiva As Boolean
            Get
                Return Registri(NReg.EPRFLG)(3)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(3) = Value
            End Set
        End Property
        Public Property ParitàDispari As Boolean
            Get
                Return Registri(NReg.EPRFLG)(4)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(4) = Value
            End Set
        End Property
#End Region


        ''' <summary>
        ''' Lets the base class find the status register by index (15 here).
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property
        ''' <summary>
        ''' Address and baud ID share the BAUDR register: address in the low byte, baud ID in the
        ''' high byte, so each setter leaves the other byte intact.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).HiByte = Value
            End Set
        End Property

        ''' <summary>
        ''' varNumber 20..23 are the positions of UCH1..UCH4 in NReg; for example 22 gives n = 2 and
        ''' reads ISCALE3/FSCALE3. Any other number sets isOk False and both outputs to 0.
        ''' </summary>
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            Dim n As Integer

            If (varNumber >= 20) AndAlso (varNumber < 20 + 4) Then
                n = varNumber - 20
                isOk = True
                valIS = Registri(NReg.ISCALE1 + n).Valore
                valFS = Registri(NReg.FSCALE1 + n).Valore
            Else
                isOk = False
                valIS = 0
                valFS = 0
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Variant of the four-channel module with extra ADC, input-type and per-type scaling
    ''' registers; STATUS stays at index 15 but the layout past it differs.
    ''' </summary>
    Public Class Z4AI_1
        Inherits Modulo

        ''' <summary>
        ''' Limits expressed in the two units the InType comment names.
        ''' </summary>
        Public Const MIN_mV = -10000
        Public Const MAX_mV = 10000
        Public Const MIN_uA = 0
        Public Const MAX_uA = 20000

#Region "Registry definitions"
        ''' <summary>
        ''' Index order matters as in Z4AI; CHANNEL1 sits at 16 and IN_TYPE at 24, with FST/IST
        ''' after it.
        ''' </summary>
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
        End Enum
#End Region

#Region "Pubblici"
        ''' <summary>
        ''' Same STATUS bit pairing as Z4AI: overflow at 6 + 2i, underflow at 7 + 2i.
        ''' </summary>
        Default Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(6 + 2 * i)
            End Get
        End Property
        Public ReadOnly Property StatusErrInputUnderflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(7 + 2 * i)
            End Get
        End Property
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim res As ArrayList
            Dim n As Integer
            Dim s As Short

            res = New ArrayList
            res.Add(New Parametro("Baud Rate", Config.IDToBaudrate(BaudRate).ToString))
            res.Add(New Parametro(TestiComuni.Indirizzo, IndirizzoReg.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, RitardoRisposta.ToString))
            For n = 0 To 3
                s = Registri(NReg.ISCALE1 + n).Valore
                res.Add(New Parametro(TestiLoc.Moduli.InizioScalaCanale & (n + 1).ToString, s.ToString))
            Next
            For n = 0 To 3
                s = Registri(NReg.FSCALE1 + n).Valore
                res.Add(New Parametro(TestiLoc.Moduli.FondoScalaCanale & (n + 1).ToString, s.ToString))
            Next
            For n = 0 To 3
                res.Add(New Parametro(TestiLoc.Moduli.FiltroIngressoCanale & (n + 1).ToString, Config.GetNomeFromID(Config.Tabelle.FiltroIngressoAnalogico, Registri(NReg.INFILT1 + n).Valore)))
            Next

            Return res
        End Function
#End Region

#Region "Read & Write mode only registers"
        Public Property NewMode As Boolean
            Get
                Return Registri(NReg.EPRFLG)(0)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(0) = Value
            End Set
        End Property
        ''' <summary>
        ''' Exposes EPRFLG bit 1 as 0/1; the setter treats any nonzero value as 1, so writing 5
        ''' reads back as 1.
        ''' </summary>
        Public Property SampleSpeed As Integer
            Get
                If Registri(NReg.EPRFLG)(1) Then Return 1
                Return 0
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.EPRFLG)(1) = False
                Else
                    Registri(NReg.EPRFLG)(1) = True
                End If
            End Set
        End Property
        Public Property RitardoRisposta As Boolean
            Get
                Return Registri(NReg.EPRFLG)(2)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(2) = Value
            End Set
        End Property
        Public Property ParitàAttiva As Boolean
            Get
                Return Registri(NReg.EPRFLG)(3)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(3) = Value
            End Set
        End Property
        Public Property ParitàDispari As Boolean
            Get
                Return Registri(NReg.EPRFLG)(4)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(4) = Value
            End Set
        End Property
#End Region


        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property
        ''' <summary>
        ''' Same byte split as Z4AI, in the BAUDRATE register.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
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

        ' 0: mV; 1: uA
        Public Property InType(ByVal i As Integer) As Integer
            Get
                ' Bit i of IN_TYPE selects channel i's input type, returned as 0 or 1.
                If Registri(NReg.IN_TYPE)(i) Then Return 1
                Return 0
            End Get
            Set(ByVal Value As Integer)
                ' CBool maps any nonzero Value to True, so setting 2 reads back as 1.
                Registri(NReg.IN_TYPE)(i) = CBool(Value)
            End Set
        End Property

        ''' <summary>
        ''' Scaling comes from IST/FST rather than ISCALE/FSCALE; varNumber 16..19 are the positions
        ''' of CHANNEL1..CHANNEL4, so 17 reads IST2/FST2.
        ''' </summary>
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            Dim n As Integer

            If (varNumber >= 16) AndAlso (varNumber < 16 + 4) Then
                n = varNumber - 16
                isOk = True
                valIS = Registri(NReg.IST1 + n).Valore
                valFS = Registri(NReg.FST1 + n).Valore
            Else
                isOk = False
                valIS = 0
                valFS = 0
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Digital-input module with totalizers and two configurable measures; flags are reached
    ''' through the Default Flag property using the EPRFLG enum as bit numbers.
    ''' </summary>
    Public Class Z10DIN
        Inherits Modulo

        ''' <summary>
        ''' Values are bit positions in the EPRFLG register: 0–5 for the named options, then 8–12
        ''' for the five Tot9_10 choices.
        ''' </summary>
        Public Enum EPRFLG
            IngressiInvertiti
            ConteggioIndietro
            RitardoRisposta
            ParitàAttiva
            ParitàDispari
            AutoAzzeramento
            Tot9_10_1 = 8
            Tot9_10_2
            Tot9_10_3
            Tot9_10_4
            Tot9_10_5
        End Enum

#Region "Registry definitions"
        ''' <summary>
        ''' Register indices follow member order, so EPRFLG is 19, BAUDR 20 and STATUS 21.
        ''' </summary>
        Public Enum NReg
            MTYPEVERS
            INPUT
            TOTAL1
            TOTAL2
            TOTAL3
            TOTAL4
            TOTAL5
            TOTAL6
            TOTAL7
            TOTAL8
            TOTAL9L
            TOTAL9H
            TOTAL10L
            TOTAL10H
            OVERFLOW
            MEASURE1
            MEASURE2
            MEASURETYPE
            FILTER
            EPRFLG
            BAUDR
            STATUS
        End Enum
#End Region

#Region "Pubblici"
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim res As ArrayList
            Dim n As Integer
            Dim idx As Integer
            Dim s As String
            Dim bool As Boolean
            Dim val As Integer

            res = New ArrayList
            res.Add(New Parametro("Baud Rate", Config.IDToBaudrate(BaudRate).ToString))
            res.Add(New Parametro(TestiComuni.Indirizzo, IndirizzoReg.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.TempoFiltro, Registri(NReg.FILTER).Valore.ToString))
            ' Me(...) with an EPRFLG value goes through the Default Flag property, reading one bit
            ' of the EPRFLG register.
            res.Add(New Parametro(TestiLoc.Moduli.IngressiNegati, Me(EPRFLG.IngressiInvertiti).ToString))
            res.Add(New Parametro(TestiLoc.Moduli.ConteggioIndietro, Me(EPRFLG.ConteggioIndietro).ToString))
            res.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, Me(EPRFLG.RitardoRisposta).ToString))
            res.Add(New Parametro(TestiLoc.Moduli.AutoazzeramentoTot, Me(EPRFLG.AutoAzzeramento).ToString))

            ' idx becomes 1 + the position of the first set bit among 8..12, or stays 0 when none
            ' is set; for example, if only bit 10 is set, n = 2 gives idx = 3, which is then
            ' looked up in the Totalizzatori10DIN table.
            idx = 0
            For n = 0 To 4
                bool = Me(EPRFLG.Tot9_10_1 + n)
                If bool Then
                    idx = n + 1
                    Exit For
                End If
            Next
            res.Add(New Parametro(TestiLoc.Moduli.Tot9e10, Config.GetNomeFromID(Config.TabLingua.Totalizzatori10DIN, idx)))

            ' Empty pair separating the options from the measure settings.
            res.Add(New Parametro("", ""))

            ' MEASURETYPE holds four 4-bit fields, lowest first: input for measure 1, type of
            ' measure 1, input for measure 2, type of measure 2.
            val = Registri(NReg.MEASURETYPE).Valore

            ' Trace for val = 8211: 8211 Mod 16 = 3 (input 3); 513 Mod 16 = 1 (type 1); 32 Mod 16
            ' = 0 (no input); 2 Mod 16 = 2 (type 2).
            idx = val Mod 16
            bool = (idx = 0)
            If bool Then
                s = TestiLoc.Moduli.Nessuna
            Else
                s = idx.ToString
            End If
            res.Add(New Parametro(TestiLoc.Moduli.IngressoMisura & " 1", s))
            ' Integer division by 16 shifts the next field into the low nibble for the following
            ' Mod 16.
            val \= 16

            idx = val Mod 16
            res.Add(New Parametro(TestiLoc.Moduli.TipoMisura & " 1", Config.GetNomeFromID(Config.TabLingua.TipoMisura10DIN, idx)))
            val \= 16

            idx = val Mod 16
            bool = (idx = 0)
            If bool Then
                s = TestiLoc.Moduli.Nessuna
            Else
                s = idx.ToString
            End If
            res.Add(New Parametro(TestiLoc.Moduli.IngressoMisura & " 2", s))
            val \= 16

            idx = val Mod 16
            res.Add(New Parametro(TestiLoc.Moduli.TipoMisura & " 2", Config.GetNomeFromID(Config.TabLingua.TipoMisura10DIN, idx)))

            Return res
        End Function
#End Region

#Region "Read & Write mode only registers"
        ''' <summary>
        ''' Generic bit accessor over the EPRFLG register; the enum value is the bit index.
        ''' </summary>
        Default Public Property Flag(ByVal f As EPRFLG) As Boolean
            Get
                Return Registri(NReg.EPRFLG)(CInt(f))
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(CInt(f)) = Value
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
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).HiByte = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Ten-output module with diagnostics; communication settings are packed into
    ''' COM_CONF1/COM_CONF2 and timing and threshold values are scaled to and from raw bytes.
    ''' </summary>
    Public Class Z10DOUT
        Inherits Modulo

        ''' <summary>
        ''' Values are STATUS bit positions; bits 4 and 5 have no member.
        ''' </summary>
        Public Enum STATUS_FLAG
            Cortocircuito
            Aperta
            Sovratemperatura
            Errori
            SottoSoglia = 6
        End Enum

#Region "Registry definitions"
        ''' <summary>
        ''' Index order is the register index; STATUS is 1.
        ''' </summary>
        Public Enum NReg
            MTYPEVERS
            STATUS
            OUTPUTS
            DIAGNOSTICS
            DEFAULT_OUTPUTS
            OPENED_OUTPUTS
            SHORTED_OUTPUTS
            HOT_OUTPUTS
            VAL_VALUE
            COM_CONF1
            COM_CONF2
            SYS_CONF
            SAFETY_TIMEOUT
            RESERVED
            OPENED_MASK
            SYS_CONF2
        End Enum
#End Region

#Region "Pubblici"
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim res As ArrayList
            Dim n As Integer
            Dim s As String

            res = New ArrayList
            res.Add(New Parametro("Baud Rate", Config.IDToBaudrate(BaudRate).ToString))
            res.Add(New Parametro(TestiComuni.Indirizzo, IndirizzoReg.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.RitardoRispostaCar, RitardoComunicazione.ToString))
            res.Add(New Parametro("Safety Timeout (sec)", SafetyTimeout.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.ModoLed, Config.GetNomeFromID(Config.TabLingua.ModoLedZ10DOUT, ModoLed)))
            res.Add(New Parametro("Val Threshold (Volt)", ValThreshold.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.RitardoCortocircuito, RitardoCortocircuito.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.ResetTimeoutScritture, ResetTimeout.ToString))
            res.Add(New Parametro(TestiLoc.Moduli.LedAnomaliaTensioneBassa, FailLed.ToString))

            res.Add(New Parametro("", ""))
            ' Header row so the bit strings below line up under output numbers 1–10.
            res.Add(New Parametro("", "1 2 3 4 5 6 7 8 9 10"))


            ' Output n's bit is printed in column n+1, lowest bit first, each followed by a space;
            ' for example, val = 5 gives "1 0 1 0 0 0 0 0 0 0 ".
            Dim val As Integer = Registri(NReg.DEFAULT_OUTPUTS).Valore
            s = ""
            For n = 0 To 9
                s &= ((val >> n) And 1).ToString & " "
            Next
            res.Add(New Parametro("Default Outputs", s))

            val = Registri(NReg.OPENED_MASK).Valore
            s = ""
            For n = 0 To 9
                s &= ((val >> n) And 1).ToString & " "
            Next
            res.Add(New Parametro("Opened Mask", s))


            Return res
        End Function
#End Region

#Region "Read & Write mode only registers"
        Public Property ResetTimeout() As Boolean
            Get
                Return Registri(NReg.SYS_CONF)(0)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.SYS_CONF)(0) = Value
            End Set
        End Property

        Public Property FailLed() As Boolean
            Get
                Return Registri(NReg.SYS_CONF)(1)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.SYS_CONF)(1) = Value
            End Set
        End Property

        ''' <summary>
        ''' LED mode is the low two bits of the SYS_CONF high byte.
        ''' </summary>
        Public Property ModoLed() As Integer
            Get
                Return Registri(NReg.SYS_CONF).HiByte And 3
            End Get
            Set(ByVal Value As Integer)
                ' Writes the whole high byte, so any other bits of that byte become 0.
                Registri(NReg.SYS_CONF).HiByte = Value And 3
            End Set
        End Property

        ''' <summary>
        ''' Default accessor over STATUS bits named by STATUS_FLAG.
        ''' </summary>
        Default Public Property StatusFlag(ByVal f As STATUS_FLAG) As Boolean
            Get
                Return Registri(NReg.STATUS)(CInt(f))
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.STATUS)(CInt(f)) = Value
            End Set
        End Property

        ''' <summary>
        ''' Raw register counts are divided by 30 on read and multiplied by 30 on write.
        ''' </summary>
        Public Property SafetyTimeout As Double
            Get
                Dim t As Integer

                t = Registri(NReg.SAFETY_TIMEOUT).Valore

                ' 0 reads as 0, and any raw value from 1 to 149 reads as 5, so a write of 2 (raw
                ' 60) reads back as 5.
                If t = 0 Then
                    Return 0
                ElseIf t < 150 Then
                    Return 5
                Else
                    ' Multiplying and dividing by 100 cancel, so this equals t / 30; raw 300 reads
                    ' as 10.
                    Return CLng(t) * 100 / 30.0R / 100.0R
                End If
            End Get
            Set(ByVal Value As Double)
                ' CShort rounds; Value 10.5 stores 315.
                Registri(NReg.SAFETY_TIMEOUT).Valore = CShort(Value * 30.0R)
            End Set
        End Property

        ''' <summary>
        ''' Low byte of SYS_CONF2 in tenths; raw 125 reads as 12.5.
        ''' </summary>
        Public Property ValThreshold As Double
            Get
                Dim val As Integer

                val = Registri(NReg.SYS_CONF2).LoByte
                Return CDbl(val / 10)
            End Get
            Set(ByVal Value As Double)
                Dim val As Integer
                ' Clamped to the byte range, so 30 stores 255 and reads back as 25.5; negatives
                ' store 0.
                val = CInt(Value * 10.0R)
                If (val > 255) Then val = 255
                If (val < 0) Then val = 0
                Registri(NReg.SYS_CONF2).LoByte = CByte(val)
            End Set
        End Property

        ''' <summary>
        ''' High byte of SYS_CONF2 in units of 1/30; raw 60 reads as 2.0, and the largest value is
        ''' 255 / 30 = 8.5.
        ''' </summary>
        Public Property RitardoCortocircuito As Double
            Get
                Dim val As Integer
                val = Registri(NReg.SYS_CONF2).HiByte
                Return CDbl(val / 30.0R)
            End Get
            Set(ByVal Value As Double)
                Dim val As Integer

                ' Same clamp as ValThreshold, so values above 8.5 store 255.
                val = CInt(Value * 30.0R)
                If (val > 255) Then val = 255
                If (val < 0) Then val = 0
                Registri(NReg.SYS_CONF2).HiByte = CByte(val)
            End Set
        End Property


#End Region


#Region "Read only registers"
        ''' <summary>
        ''' VAL_VALUE in tenths; VB's / yields a Double, so 243 reads as 24.3 without truncation.
        ''' </summary>
        Public ReadOnly Property Tensione As Double
            Get
                Dim t As Integer

                t = Registri(NReg.VAL_VALUE).Valore
                Return CDbl(t / 10)
            End Get
        End Property
#End Region


        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property
        ''' <summary>
        ''' Unlike the other modules, the address is the high byte of COM_CONF1.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.COM_CONF1).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.COM_CONF1).HiByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Parity is the low two bits of the COM_CONF1 low byte; the setter keeps the upper six
        ''' bits (\ 4 then * 4) and adds Value, which must stay in 0..3 or it spills into them.
        ''' </summary>
        Public Property Parità() As Integer
            Get
                Return Registri(NReg.COM_CONF1).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim t As Integer

                t = Registri(NReg.COM_CONF1).LoByte \ 4
                Registri(NReg.COM_CONF1).LoByte = CByte(Value + t * 4)
            End Set
        End Property
        ''' <summary>
        ''' Printed as the response-delay setting.
        ''' </summary>
        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.COM_CONF2).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.COM_CONF2).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Baud ID is the low three bits of the COM_CONF2 high byte; for example, byte 43 reads 3,
        ''' and setting 5 keeps t = 5 and writes 45. Value must stay in 0..7.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.COM_CONF2).HiByte Mod 8
            End Get
            Set(ByVal Value As Integer)
                Dim t As Integer

                t = Registri(NReg.COM_CONF2).HiByte \ 8
                Registri(NReg.COM_CONF2).HiByte = CByte(Value + t * 8)
            End Set
        End Property

    End Class

End Namespace
