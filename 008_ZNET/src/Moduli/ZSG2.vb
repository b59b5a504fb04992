' Maps the configuration, measurement and status registers of a ZSG2 module onto typed properties.
' The registers are indexed by NReg in the inherited Registri collection. Most properties read or
' write one whole register, one byte of a register or one bit of STATUS, and float values span an
' _H/_L register pair. Configuration floats always pair _L first, but the live weight readings
' pick their word order from the FLOATING_ORDER register through FpOrder. That register should
' therefore hold the module's current value before those readings are used. Carica and Salva call
' the base implementation first and then select the given INI section.
#Region "Imports"

Imports Landador.Utils.Converter
Imports Landador.Comunicazione
Imports Landador.Configurazione

#End Region

Namespace Moduli
''' <summary>
''' Extends Modulo; apart from mWriteType, all state lives in the inherited Registri.
''' </summary>
Public Class ZSG2
    Inherits Modulo

#Region "Costanti"

    Public Const CMD_RESET As UShort = &HABAC
    Public Const CMD_AzzeraPesoNettoMax As UShort = &HBFFF
    Public Const CMD_AzzeraPesoNettoMin As UShort = &HB000
    Public Const CMD_TaraRAM As UShort = &HC1BA
    Public Const CMD_TaraFlash As UShort = &HC2FA
    Public Const CMD_TaraManual As UShort = &HC655
    Public Const CMD_PesoCampione As UShort = &HC60C

#End Region

#Region "Enum"

    ''' <summary>
    ''' Register indices for Registri. Each _H/_L pair holds one Single, and STATUS is read bit by
    ''' bit. ADDR_PARITY, BAUDR_RS485DELAY, DIG_ANA_TYPE, DI_TYPE_CALIB_MODE, UNIT_UNIPOLAR,
    ''' DIGITAL_OUT_TYPE and RES_DENOISE_ENAB each hold two byte-sized settings.
    ''' </summary>
    Public Enum NReg
        MACHINE_ID = 0
        FIRMWARE_VERSION = 1
        UNIT_UNIPOLAR = 2
        ADDR_PARITY = 3
        BAUDR_RS485DELAY = 4
        OUT_SCALE_END_H = 5
        OUT_SCALE_END_L = 6
        OUT_SCALE_BEG_H = 7
        OUT_SCALE_BEG_L = 8
        DIG_ANA_TYPE = 9
        DI_TYPE_CALIB_MODE = 10
        CELL_SENSE_RATIO_H = 11
        CELL_SENSE_RATIO_L = 12
        CELL_FULL_SCALE_H = 13
        CELL_FULL_SCALE_L = 14
        STD_WEIGHT_H = 15
        STD_WEIGHT_L = 16
        OU_WEIGHT_END_H = 17
        OU_WEIGHT_END_L = 18
        OU_WEIGHT_BEG_H = 19
        OU_WEIGHT_BEG_L = 20
        THRESHOLD_H = 21
        THRESHOLD_L = 22
        DELTA_WEIGHT_H = 23
        DELTA_WEIGHT_L = 24
        DELTA_TIME = 25
        DIGITAL_OUT_TYPE = 26
        ADV_ADC_SPEED = 27
        ADV_MOVING_AVERAGE = 28
        ADV_ADC_CHOPPING = 29
        AUTO_TARE_RESET = 30
        THRESHOLD_HYST_H = 31
        THRESHOLD_HYST_L = 32
        ADV_DENOISE_VAR_H = 33
        ADV_DENOISE_VAR_L = 34
        ADV_DENOISE_RES_H = 35
        ADV_DENOISE_RES_L = 36
        DENOISE_FILTER = 37
        RES_DENOISE_ENAB = 38
        MAN_RESOLUTION_H = 39
        MAN_RESOLUTION_L = 40
        ONE_PIECE_WEIGHT_H = 41
        ONE_PIECE_WEIGHT_L = 42
        FLOATING_ORDER = 43
        ADC_FILTERED = 44
        NET_WEIGHT_H = 45
        NET_WEIGHT_L = 46
        GROSS_WEIGHT_H = 47
        GROSS_WEIGHT_L = 48
        TARE_WEIGHT_H = 49
        TARE_WEIGHT_L = 50
        INT_NET_WEIGHT_H = 51
        INT_NET_WEIGHT_L = 52
        INT_GROSS_WEIGHT_H = 53
        INT_GROSS_WEIGHT_L = 54
        INT_TARE_WEIGHT_H = 55
        INT_TARE_WEIGHT_L = 56
        FACTORY_MAN_TARE_H = 57
        FACTORY_MAN_TARE_L = 58
        STATUS = 59
        COMMAND = 60
        PIECES_NR = 61
        MAX_NET_WEIGHT_H = 62
        MAX_NET_WEIGHT_L = 63
        MIN_NET_WEIGHT_H = 64
        MIN_NET_WEIGHT_L = 65
        ADC_RAW_H = 66
        ADC_RAW_L = 67
    End Enum

    ''' <summary>
    ''' Numbered the opposite way to ZSG.Mode: here Fabbrica is 0 and PesoCampione is 1.
    ''' </summary>
    Public Enum Mode
        Fabbrica = 0
        PesoCampione = 1
    End Enum

    ''' <summary>
    ''' Values held by WriteType; nothing in this class turns them into register writes.
    ''' </summary>
    Public Enum WriteTypeEnum
        AzzeraPesoNettoMax = 0
        AzzeraPesoNettoMin = 1
        DigitalOutputToggle = 2
        AcquisisciTaraRAM = 3
        AcquisisciTaraFlash = 4
        AcquisisciTaraManual = 5
        AcquisisciPesoCampione = 6
    End Enum

#End Region

#Region "Variabili"

    ''' <summary>
    ''' Backing field for WriteType. It is kept outside Registri, so it is not part of the register
    ''' contents.
    ''' </summary>
    Private mWriteType As WriteTypeEnum

#End Region

#Region "Property"

    Public Property WriteType() As WriteTypeEnum
        Get
            Return mWriteType
        End Get
        Set(ByVal Value As WriteTypeEnum)
            ' Only stores the selection; no register changes here.
            mWriteType = Value
        End Set
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address is ADDR_PARITY's high byte, and Parity uses bits 0 and 1 of the low
            ' byte.
            Return Me.Registri(NReg.ADDR_PARITY).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.ADDR_PARITY).HiByte = Value
        End Set
    End Property

    ' 0=none, 1=odd, 2=even
    Public Property Parity() As Integer
        Get
            With Me.Registri(NReg.ADDR_PARITY)
                ' Only bit 0 alone means odd (1) and only bit 1 alone means even (2); both clear
                ' or both set read as 0.
                If .Bit(0) AndAlso Not .Bit(1) Then 
                    Return 1 
                ElseIf Not .Bit(0) AndAlso .Bit(1) Then
                    Return 2 
                Else
                    Return 0
                End If
            End With
        End Get
        Set(ByVal Value As Integer)
            With Me.Registri(NReg.ADDR_PARITY)
                ' The whole low byte is cleared first, so any other bits in it are lost. Values
                ' other than 1 and 2 leave it at 0, meaning no parity.
                .LoByte = 0
                If Value = 1 Then
                    .Bit(0) = True
                ElseIf Value = 2 Then
                    .Bit(1) = True
                End If
            End With
        End Set
    End Property

    Public Overrides Property BaudRate() As Integer
        Get
            ' Baud setting in the high byte and RS485 delay in the low byte of the same register;
            ' each property writes only its own byte.
            Return Me.Registri(NReg.BAUDR_RS485DELAY).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.BAUDR_RS485DELAY).HiByte = Value
        End Set
    End Property

    ' [ms] 0=ultra fast, 255=8ms, 254=16ms, 253=32ms, 252=64ms 
    Public Property RitardoComunicazione() As Integer
        Get
            Return Me.Registri(NReg.BAUDR_RS485DELAY).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.BAUDR_RS485DELAY).LoByte = Value
        End Set
    End Property

    ' 0=in, 1=out
    Public Property DigitalInOut() As Integer
        Get
            ' DigitalInOut and AnalogOutType share DIG_ANA_TYPE as its high and low bytes. The
            ' listed codes up to 21 fit in the low byte.
            Return Me.Registri(NReg.DIG_ANA_TYPE).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DIG_ANA_TYPE).HiByte = Value
        End Set
    End Property

    ' 0=disabled, 1=peso netto, 2=peso lordo, 3=peso tara, 20=en, 21=to
    ' en=per errore cella (mancato collegamento, rottura cavo, cella mancante...), to=inseguitore di tara intervenuto
    Public Property AnalogOutType() As Integer
        Get
            Return Me.Registri(NReg.DIG_ANA_TYPE).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DIG_ANA_TYPE).LoByte = Value
        End Set
    End Property

    ' 0=disabled, 1=tare request 
    Public Property DigitalInputType() As Integer
        Get
            ' DI_TYPE_CALIB_MODE holds the input type in the high byte and the calibration mode in
            ' the low byte.
            Return Me.Registri(NReg.DI_TYPE_CALIB_MODE).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DI_TYPE_CALIB_MODE).HiByte = Value
        End Set
    End Property

    Public Property CalibrationMode() As Integer
        Get
            Return Me.Registri(NReg.DI_TYPE_CALIB_MODE).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DI_TYPE_CALIB_MODE).LoByte = Value
        End Set
    End Property

    ' 1=Kg, 2=g, 3=mg
    Public Property Unit() As Integer
        Get
            ' UNIT_UNIPOLAR holds the unit in the high byte and the unipolar setting in the low
            ' byte, both as whole bytes rather than single bits.
            Return Me.Registri(NReg.UNIT_UNIPOLAR).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.UNIT_UNIPOLAR).HiByte = Value
        End Set
    End Property

    Public Property Unipolar() As Integer
        Get
            Return Me.Registri(NReg.UNIT_UNIPOLAR).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.UNIT_UNIPOLAR).LoByte = Value
        End Set
    End Property

    ' [mV/V]
    Public Property CellSensibility() As Single
        Get
            ' Configuration floats pass _L then _H to Shorts_To_Single, and the setter writes
            ' LoShort to _L and HiShort to _H to match. This order is fixed whatever FpOrder
            ' holds, and every float property down to TaraManuale uses the same layout.
            Return Shorts_To_Single(Me.Registri(NReg.CELL_SENSE_RATIO_L).Valore, Me.Registri(NReg.CELL_SENSE_RATIO_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.CELL_SENSE_RATIO_L).Valore = LoShort(Value)
            Me.Registri(NReg.CELL_SENSE_RATIO_H).Valore = HiShort(Value)
        End Set
    End Property

    ' include range carico morto ("5" su ZSG2 visualizzati come "00000"). Ovvero 999999 corrisponde a 999995 indicato su ZSG2.
    Public Property CellFullScale() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.CELL_FULL_SCALE_L).Valore, Me.Registri(NReg.CELL_FULL_SCALE_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.CELL_FULL_SCALE_L).Valore = LoShort(Value)
            Me.Registri(NReg.CELL_FULL_SCALE_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property PesoCampione() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.STD_WEIGHT_L).Valore, Me.Registri(NReg.STD_WEIGHT_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.STD_WEIGHT_L).Valore = LoShort(Value)
            Me.Registri(NReg.STD_WEIGHT_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property ResolutionMode() As Integer
        Get
            ' High byte of RES_DENOISE_ENAB; DenoiseFilterEnabled uses the low byte.
            Return Me.Registri(NReg.RES_DENOISE_ENAB).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.RES_DENOISE_ENAB).HiByte = Value
        End Set
    End Property

    Public Property DenoiseFilterEnabled() As Integer
        Get
            Return Me.Registri(NReg.RES_DENOISE_ENAB).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.RES_DENOISE_ENAB).LoByte = Value
        End Set
    End Property

    Public Property DenoiseFilterLevel() As Integer
        Get
            ' DenoiseFilterLevel and AdcChopping go through the signed Valore, while
            ' NumeroCampioniMM and AdcSpeed use ValoreUnsigned, each covering the whole register.
            Return Me.Registri(NReg.DENOISE_FILTER).Valore
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DENOISE_FILTER).Valore = Value
        End Set
    End Property

    Public Property NumeroCampioniMM() As UShort
        Get
            Return Me.Registri(NReg.ADV_MOVING_AVERAGE).ValoreUnsigned
        End Get
        Set(ByVal Value As UShort)
            Me.Registri(NReg.ADV_MOVING_AVERAGE).ValoreUnsigned = Value
        End Set
    End Property

    Public Property AdcSpeed() As UShort
        Get
            Return Me.Registri(NReg.ADV_ADC_SPEED).ValoreUnsigned
        End Get
        Set(ByVal Value As UShort)
            Me.Registri(NReg.ADV_ADC_SPEED).ValoreUnsigned = Value
        End Set
    End Property

    Public Property AdcChopping() As Integer
        Get
            Return Me.Registri(NReg.ADV_ADC_CHOPPING).Valore
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.ADV_ADC_CHOPPING).Valore = Value
        End Set
    End Property

    Public Property DenoiseFilterVariation() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.ADV_DENOISE_VAR_L).Valore, Me.Registri(NReg.ADV_DENOISE_VAR_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.ADV_DENOISE_VAR_L).Valore = LoShort(Value)
            Me.Registri(NReg.ADV_DENOISE_VAR_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property DenoiseFilterResponce() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.ADV_DENOISE_RES_L).Valore, Me.Registri(NReg.ADV_DENOISE_RES_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.ADV_DENOISE_RES_L).Valore = LoShort(Value)
            Me.Registri(NReg.ADV_DENOISE_RES_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property ManualResolution() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.MAN_RESOLUTION_L).Valore, Me.Registri(NReg.MAN_RESOLUTION_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.MAN_RESOLUTION_L).Valore = LoShort(Value)
            Me.Registri(NReg.MAN_RESOLUTION_H).Valore = HiShort(Value)
        End Set
    End Property

    ' 0=Memory control, 1=status indicator
    Public Property DigitalOutMode() As Integer
        Get
            ' DIGITAL_OUT_TYPE holds the output mode in the low byte and the NO/NC choice in the
            ' high byte.
            Return Me.Registri(NReg.DIGITAL_OUT_TYPE).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DIGITAL_OUT_TYPE).LoByte = Value
        End Set
    End Property

    ' 0=NO, 1=NC
    Public Property DigitalOutNcNo() As Integer
        Get
            Return Me.Registri(NReg.DIGITAL_OUT_TYPE).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.DIGITAL_OUT_TYPE).HiByte = Value
        End Set
    End Property

    Public Property DeltaTime() As UShort
        Get
            ' Passed through as the raw unsigned register with no scaling, unlike ZSG.D_TIME,
            ' which divides by 10.
            Return Me.Registri(NReg.DELTA_TIME).ValoreUnsigned
        End Get
        Set(ByVal Value As UShort)
            Me.Registri(NReg.DELTA_TIME).ValoreUnsigned = Value
        End Set
    End Property

    Public Property DeltaPeso() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.DELTA_WEIGHT_L).Valore, Me.Registri(NReg.DELTA_WEIGHT_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.DELTA_WEIGHT_L).Valore = LoShort(Value)
            Me.Registri(NReg.DELTA_WEIGHT_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property AllarmeIsteresi() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.THRESHOLD_HYST_L).Valore, Me.Registri(NReg.THRESHOLD_HYST_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.THRESHOLD_HYST_L).Valore = LoShort(Value)
            Me.Registri(NReg.THRESHOLD_HYST_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property AllarmeSoglia() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.THRESHOLD_L).Valore, Me.Registri(NReg.THRESHOLD_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.THRESHOLD_L).Valore = LoShort(Value)
            Me.Registri(NReg.THRESHOLD_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property OutputScaleBeg() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.OUT_SCALE_BEG_L).Valore, Me.Registri(NReg.OUT_SCALE_BEG_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.OUT_SCALE_BEG_L).Valore = LoShort(Value)
            Me.Registri(NReg.OUT_SCALE_BEG_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property OutputScaleEnd() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.OUT_SCALE_END_L).Valore, Me.Registri(NReg.OUT_SCALE_END_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.OUT_SCALE_END_L).Valore = LoShort(Value)
            Me.Registri(NReg.OUT_SCALE_END_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property OutWeightScaleBeg() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.OU_WEIGHT_BEG_L).Valore, Me.Registri(NReg.OU_WEIGHT_BEG_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.OU_WEIGHT_BEG_L).Valore = LoShort(Value)
            Me.Registri(NReg.OU_WEIGHT_BEG_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property OutWeightScaleEnd() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.OU_WEIGHT_END_L).Valore, Me.Registri(NReg.OU_WEIGHT_END_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.OU_WEIGHT_END_L).Valore = LoShort(Value)
            Me.Registri(NReg.OU_WEIGHT_END_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property PesoPezzo() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.ONE_PIECE_WEIGHT_L).Valore, Me.Registri(NReg.ONE_PIECE_WEIGHT_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.ONE_PIECE_WEIGHT_L).Valore = LoShort(Value)
            Me.Registri(NReg.ONE_PIECE_WEIGHT_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property InseguitoreTara() As UShort
        Get
            ' Raw unsigned value of AUTO_TARE_RESET, with no range check.
            Return Me.Registri(NReg.AUTO_TARE_RESET).ValoreUnsigned
        End Get
        Set(ByVal Value As UShort)
            Me.Registri(NReg.AUTO_TARE_RESET).ValoreUnsigned = Value
        End Set
    End Property

    ' 0=X.XX, 1=X.XXX, 2=X.XXXX
    Public Property FpOrder() As Integer
        Get
            ' Read on every call to PesataNetta, PesataLorda, PesataTara, PesataNettaMax and
            ' PesataNettaMin to choose the word order.
            Return Me.Registri(NReg.FLOATING_ORDER).ValoreUnsigned
        End Get
        Set(ByVal Value As Integer)
            ' Writing FLOATING_ORDER immediately changes how those weight readings decode their
            ' register pairs.
            Me.Registri(NReg.FLOATING_ORDER).ValoreUnsigned = Value
        End Set
    End Property

    Public Property TaraManuale() As Single
        Get
            ' Uses the FACTORY_MAN_TARE pair in the fixed _L-first order, not the
            ' FpOrder-dependent order of the readings below.
            Return Shorts_To_Single(Me.Registri(NReg.FACTORY_MAN_TARE_L).Valore, Me.Registri(NReg.FACTORY_MAN_TARE_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.FACTORY_MAN_TARE_L).Valore = LoShort(Value)
            Me.Registri(NReg.FACTORY_MAN_TARE_H).Valore = HiShort(Value)
        End Set
    End Property

    Public ReadOnly Property ADC_Filtered() As UShort
        Get
            Return Me.Registri(NReg.ADC_FILTERED).ValoreUnsigned
        End Get
    End Property

    Public ReadOnly Property PesataNetta() As Single
        Get
            ' With FpOrder 0, the _L register is passed first, as for configuration floats. Any
            ' other value, such as 1 or 2, swaps the arguments so _H goes first. PesataLorda and
            ' PesataTara repeat the same choice.
            If FpOrder = 0 Then
                Return Shorts_To_Single(Me.Registri(NReg.NET_WEIGHT_L).Valore, Me.Registri(NReg.NET_WEIGHT_H).Valore)
            Else
                Return Shorts_To_Single(Me.Registri(NReg.NET_WEIGHT_H).Valore, Me.Registri(NReg.NET_WEIGHT_L).Valore)
            End If
        End Get
    End Property

    Public ReadOnly Property PesataLorda() As Single
        Get
            If FpOrder = 0 Then
                Return Shorts_To_Single(Me.Registri(NReg.GROSS_WEIGHT_L).Valore, Me.Registri(NReg.GROSS_WEIGHT_H).Valore)
            Else
                Return Shorts_To_Single(Me.Registri(NReg.GROSS_WEIGHT_H).Valore, Me.Registri(NReg.GROSS_WEIGHT_L).Valore)
            End If
        End Get
    End Property

    Public ReadOnly Property PesataTara() As Single
        Get
            If FpOrder = 0 Then
                Return Shorts_To_Single(Me.Registri(NReg.TARE_WEIGHT_L).Valore, Me.Registri(NReg.TARE_WEIGHT_H).Valore)
            Else
                Return Shorts_To_Single(Me.Registri(NReg.TARE_WEIGHT_H).Valore, Me.Registri(NReg.TARE_WEIGHT_L).Valore)
            End If
        End Get
    End Property

    Public ReadOnly Property SupSogliaPesataStabile() As Boolean
        Get
            ' This and the following flags read STATUS bits 0, 4, 6, 1, 2, 7 and 8 in turn.
            Return Me.Registri(NReg.STATUS).Bit(0)
        End Get
    End Property

    Public ReadOnly Property PesataStabile() As Boolean
        Get
            Return Me.Registri(NReg.STATUS).Bit(4)
        End Get
    End Property

    Public ReadOnly Property ValoreIngressoDigitale() As Boolean
        Get
            Return Me.Registri(NReg.STATUS).Bit(6)
        End Get
    End Property

    Public ReadOnly Property PesataMaggioreFondoScala() As Boolean
        Get
            Return Me.Registri(NReg.STATUS).Bit(1)
        End Get
    End Property

    Public ReadOnly Property PesataNegativa() As Boolean
        Get
            Return Me.Registri(NReg.STATUS).Bit(2)
        End Get
    End Property

    Public ReadOnly Property SupSogliaIsteresi() As Boolean
        Get
            Return Me.Registri(NReg.STATUS).Bit(7)
        End Get
    End Property

    Public ReadOnly Property InseguitoreTaraIntervenuto() As Boolean
        Get
            ' Bit 8 is the lowest bit of STATUS's high byte.
            Return Me.Registri(NReg.STATUS).Bit(8)
        End Get
    End Property

    Public Property ValoreUscitaDigitale() As Boolean
        Get
            Return Me.Registri(NReg.STATUS).Bit(5)
        End Get
        Set(ByVal Value As Boolean)
            ' The only STATUS bit with a setter; it changes only bit 5 in Registri.
            Me.Registri(NReg.STATUS).Bit(5) = Value
        End Set
    End Property

    Public ReadOnly Property NumeroPezzi() As UShort
        Get
            Return Me.Registri(NReg.PIECES_NR).ValoreUnsigned
        End Get
    End Property

    Public ReadOnly Property PesataNettaMax() As Single
        Get
            ' Same FpOrder rule as PesataNetta, applied to the MAX_NET_WEIGHT pair; PesataNettaMin
            ' does the same for MIN_NET_WEIGHT.
            If FpOrder = 0 Then
                Return Shorts_To_Single(Me.Registri(NReg.MAX_NET_WEIGHT_L).Valore, Me.Registri(NReg.MAX_NET_WEIGHT_H).Valore)
            Else
                Return Shorts_To_Single(Me.Registri(NReg.MAX_NET_WEIGHT_H).Valore, Me.Registri(NReg.MAX_NET_WEIGHT_L).Valore)
            End If
        End Get
    End Property

    Public ReadOnly Property PesataNettaMin() As Single
        Get
            If FpOrder = 0 Then
                Return Shorts_To_Single(Me.Registri(NReg.MIN_NET_WEIGHT_L).Valore, Me.Registri(NReg.MIN_NET_WEIGHT_H).Valore)
            Else
                Return Shorts_To_Single(Me.Registri(NReg.MIN_NET_WEIGHT_H).Valore, Me.Registri(NReg.MIN_NET_WEIGHT_L).Valore)
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Overrides the base property with the COMMAND register index, 60.
            Return NReg.COMMAND
        End Get
    End Property

#End Region

#Region "Metodi"

    ''' <summary>
    ''' Reads ini's current Sezione and assigns the same name back, which leaves the section
    ''' unchanged. It returns at once when ini is Nothing.
    ''' </summary>
    Private Sub readFromIni(ByVal ini As INI)
        If ini Is Nothing Then Exit Sub

        With ini
            Dim sez As String = .Sezione
            .Sezione = sez
        End With
    End Sub

    Private Sub writeToIni(ByVal ini As INI)
        If ini Is Nothing Then Exit Sub

        With ini
            Dim sez As String = .Sezione
            .Sezione = sez
        End With
    End Sub

    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
        ' The base class loads first, and the section is then set to sezione before readFromIni
        ' runs.
        MyBase.Carica(ini, sezione)
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub

    Public Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
        ' Same order as Carica: the base save runs first, then the section is set and writeToIni
        ' runs.
        MyBase.Salva(ini, sezione)
        ini.Sezione = sezione
        writeToIni(ini)
    End Sub

#End Region

End Class
End Namespace
