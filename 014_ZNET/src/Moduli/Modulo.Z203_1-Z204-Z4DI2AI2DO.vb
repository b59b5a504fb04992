' Maps three kinds of field module onto typed properties over the Registri word table, with one
' Modulo subclass per module and an NReg enum giving each register's index. Properties read and
' write whole words, high or low bytes, single bits, scaled integers, or pairs of words joined
' into a UInteger or Single, and every pair passes the register ending in _L first and the one
' ending in _M second. Setters change only the values held in Registri, and each class sets the
' index reported by StatusRegister. Loading and saving run the base Carica or Salva first, then
' select the given INI section and call the class's own readFromIni or writeToIni.
Imports Landador.Utils
Imports Landador.Configurazione
Imports System.Drawing.Printing
Imports Landador.Heidenhain
Imports System.Windows.Forms
Imports ZNET.DataRec
Imports ObnoRen

Namespace Moduli

    ''' <summary>
    ''' Register map whose readings come both as two-word values (ENERGY, VRMS_FLOAT and the rest)
    ''' and as single signed words (VRMS_INT and the rest), next to writable configuration words for
    ''' address, baud, ratios, output setup and scales.
    ''' </summary>
    Public Class Z203_1
        Inherits Modulo
        ''' <summary>
        ''' Indexes into Registri. Each _M/_L pair is one 32-bit value split over two consecutive
        ''' words, with the _M word at the lower index; the properties below pass the _L word first
        ''' when joining them.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID = 0
            ADDR = 1
            BAUDR = 2
            TA_RATIO = 3
            FW_CODE = 4
            FREQUENCY = 5
            OUT_TYPE = 6
            OUT_MEASURE = 7
            ENERGY_FLOAT_M = 8
            ENERGY_FLOAT_L = 9
            VRMS_FLOAT_M = 10
            VRMS_FLOAT_L = 11
            IRMS_FLOAT_M = 12
            IRMS_FLOAT_L = 13
            WATT_FLOAT_M = 14
            WATT_FLOAT_L = 15
            FREQ_FLOAT_M = 16
            FREQ_FLOAT_L = 17
            VARRMS_FLOAT_M = 18
            VARRMS_FLOAT_L = 19
            COSF_FLOAT_M = 20
            COSF_FLOAT_L = 21
            STATUS = 22
            VRMS_INT = 23
            IRMS_INT = 24
            WATT_INT = 25
            VAR_INT = 26
            COSF_INT = 27
            FREQUENCY_INT = 28
            COMMAND = 29
            ENERGY_AUX_M = 30
            ENERGY_AUX_L = 31
            START_SCALE_M = 32
            START_SCALE_L = 33
            END_SCALE_M = 34
            END_SCALE_L = 35
            START_SCALE_AO_M = 36
            START_SCALE_AO_L = 37
            END_SCALE_AO_M = 38
            END_SCALE_AO_L = 39
            DIG_OUT_ENERGY_RATIO_M = 40
            DIG_OUT_ENERGY_RATIO_L = 41
            ENERGY_RATIO_M = 42
            ENERGY_RATIO_L = 43
        End Enum
        ''' <summary>
        ''' Public command codes; this class only declares them and does not itself place them in
        ''' any register.
        ''' </summary>
        Public Const CMD_RESET As UShort = &H6500
        Public Const CMD_AUX As UShort = &HBACA

        Sub New()
        End Sub
        ''' <summary>
        ''' The ADDR word holds two things: its high byte is the address handled here, and its low
        ''' byte carries parity in its two lowest bits (see Parità).
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Parity lives in bits 0-1 of the ADDR low byte, and the setter keeps bits 2-7. Example:
        ''' low byte 13 (binary 1101) reads parity 13 Mod 4 = 1; setting 2 computes 13 \ 4 = 3, then
        ''' 2 + 3 * 4 = 14. Value is not masked, so 4 or more carries into bit 2 and up, and a sum
        ''' above 255 makes CByte throw an OverflowException.
        ''' </summary>
        Public Property Parità() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                ' Integer division drops the two parity bits and keeps the upper six bits shifted
                ' down, so the multiply by 4 below puts them back in place.
                Dim RitardoComm As Integer = Registri(NReg.ADDR).LoByte \ 4
                Registri(NReg.ADDR).LoByte = CByte(Value + RitardoComm * 4)
            End Set
        End Property
        ''' <summary>
        ''' BAUDR is split like ADDR: the high byte is returned here and the low byte belongs to
        ''' RitardoComunicazione.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).HiByte = Value
            End Set
        End Property
        Public Property RitardoComunicazione() As Integer
            Get
                ' Low byte of BAUDR, the half that BaudRate does not use.
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Stored as twice the ratio in one unsigned word, so the ratio moves in steps of 0.5: 12.5
        ''' is written as 25 and read back as 25 / 2 = 12.5, and a stored 7 reads 3.5.
        ''' </summary>
        Public Property TA_Ratio() As Double
            Get
                Return Registri(NReg.TA_RATIO).ValoreUnsigned / 2
            End Get
            Set(ByVal Value As Double)
                Registri(NReg.TA_RATIO).ValoreUnsigned = Value * 2
            End Set
        End Property
        ''' <summary>
        ''' The setter keeps only bit 0 of the value, so 3 is stored as 1 and 2 as 0, while the
        ''' getter returns the whole word unmasked.
        ''' </summary>
        Public Property Frequency() As Short

            Get
                Return Registri(NReg.FREQUENCY).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.FREQUENCY).Valore = Value And &H1
            End Set
        End Property
        ''' <summary>
        ''' Only bit 1 survives in either direction: setting 3 stores 2, setting 1 stores 0, and the
        ''' getter returns 0 or 2, never 1.
        ''' </summary>
        Public Property OutType() As Short
            Get
                Return Registri(NReg.OUT_TYPE).Valore And &H2
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.OUT_TYPE).Valore = Value And &H2
            End Set
        End Property
        ''' <summary>
        ''' Whole signed word, passed through with no range check.
        ''' </summary>
        Public Property UscitaRitrasmessa() As Short
            Get
                Return Registri(NReg.OUT_MEASURE).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.OUT_MEASURE).Valore = Value
            End Set
        End Property
        ''' <summary>
        ''' Joins ENERGY_FLOAT_L (index 9) and ENERGY_FLOAT_M (index 8) into one unsigned 32-bit
        ''' number, whereas the other _FLOAT_ pairs below are joined into a Single.
        ''' </summary>
        Public ReadOnly Property ENERGY() As UInteger
            Get
                Return Shorts_To_UInteger(Registri(NReg.ENERGY_FLOAT_L).Valore, Registri(NReg.ENERGY_FLOAT_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Each of these read-only readings rebuilds a Single from its word pair with the _L word
        ''' as first argument, so it reflects whatever Registri last held for those two indices.
        ''' </summary>
        Public ReadOnly Property VRMS_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.VRMS_FLOAT_L).Valore, Registri(NReg.VRMS_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property IRMS_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.IRMS_FLOAT_L).Valore, Registri(NReg.IRMS_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property WATT_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.WATT_FLOAT_L).Valore, Registri(NReg.WATT_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property FREQ_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.FREQ_FLOAT_L).Valore, Registri(NReg.FREQ_FLOAT_M).Valore)
            End Get
        End Property

        Public ReadOnly Property VARRMS_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.VARRMS_FLOAT_L).Valore, Registri(NReg.VARRMS_FLOAT_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Pair at indices 21 (_L) and 20 (_M), joined the same way as VRMS_FLOAT.
        ''' </summary>
        Public ReadOnly Property COSF_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.COSF_FLOAT_L).Valore, Registri(NReg.COSF_FLOAT_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Overrides the base value with the COMMAND index, 29; the STATUS word at 22 is read
        ''' directly by the flags below.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.COMMAND
            End Get
        End Property
        ''' <summary>
        ''' Status flags come from single bits of the STATUS word through its bit indexer: bit 7
        ''' here, bit 4 for ComError and bit 0 for ComErrorFeram.
        ''' </summary>
        Public ReadOnly Property ZeroCrossError() As Boolean
            Get
                Return Registri(NReg.STATUS)(7)
            End Get
        End Property
        Public ReadOnly Property ComError() As Boolean
            Get
                Return Registri(NReg.STATUS)(4)
            End Get
        End Property
        Public ReadOnly Property ComErrorFeram() As Boolean
            Get
                Return Registri(NReg.STATUS)(0)
            End Get
        End Property
        ''' <summary>
        ''' Each _INT reading returns its one signed word as stored, with no scaling or joining.
        ''' </summary>
        Public ReadOnly Property VRMS_INT() As Short

            Get
                Return Registri(NReg.VRMS_INT).Valore
            End Get
        End Property
        Public ReadOnly Property IRMS_INT() As Short
            Get
                Return Registri(NReg.IRMS_INT).Valore
            End Get
        End Property
        Public ReadOnly Property WATT_INT() As Short
            Get
                Return Registri(NReg.WATT_INT).Valore
            End Get
        End Property
        Public ReadOnly Property VAR_INT() As Short
            Get
                Return Registri(NReg.VAR_INT).Valore
            End Get
        End Property
        Public ReadOnly Property COSF_INT() As Short
            Get
                Return Registri(NReg.COSF_INT).Valore
            End Get
        End Property
        Public ReadOnly Property FREQUENCY_INT() As Short
            Get
                Return Registri(NReg.FREQUENCY_INT).Valore
            End Get
        End Property

        ''' <summary>
        ''' Writable counterpart of ENERGY: the getter joins ENERGY_AUX_L and ENERGY_AUX_M, and the
        ''' setter splits the value with LoShort into _L and HiShort into _M, the same pairing the
        ''' getter reads.
        ''' </summary>
        Public Property EnergyAux() As UInteger
            Get
                Return Shorts_To_UInteger(Registri(NReg.ENERGY_AUX_L).Valore, Registri(NReg.ENERGY_AUX_M).Valore)
            End Get
            Set(ByVal Value As UInteger)
                Registri(NReg.ENERGY_AUX_L).Valore = LoShort(Value)
                Registri(NReg.ENERGY_AUX_M).Valore = HiShort(Value)
            End Set
        End Property
        ''' <summary>
        ''' The scale properties hand a Single to LoShort and HiShort and store the two halves in
        ''' the _L and _M words, the same pairing Shorts_To_Single reads back.
        ''' </summary>
        Public Property StartScale() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.START_SCALE_L).Valore, Registri(NReg.START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.START_SCALE_L).Valore = LoShort(Value)
                Registri(NReg.START_SCALE_M).Valore = HiShort(Value)
            End Set
        End Property
        Public Property EndScale() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.END_SCALE_L).Valore, Registri(NReg.END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.END_SCALE_L).Valore = LoShort(Value)
                Registri(NReg.END_SCALE_M).Valore = HiShort(Value)
            End Set
        End Property
        ''' <summary>
        ''' Same layout as StartScale and EndScale, on the four words at indices 36 to 39.
        ''' </summary>
        Public Property StartScaleAO() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.START_SCALE_AO_L).Valore, Registri(NReg.START_SCALE_AO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.START_SCALE_AO_L).Valore = LoShort(Value)
                Registri(NReg.START_SCALE_AO_M).Valore = HiShort(Value)
            End Set
        End Property
        Public Property EndScaleAO() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.END_SCALE_AO_L).Valore, Registri(NReg.END_SCALE_AO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.END_SCALE_AO_L).Valore = LoShort(Value)
                Registri(NReg.END_SCALE_AO_M).Valore = HiShort(Value)
            End Set
        End Property
        ''' <summary>
        ''' Unsigned 32-bit value over indices 40 (_M) and 41 (_L), split and joined like EnergyAux.
        ''' </summary>
        Public Property DIG_OUT_ENERGY_RATIO() As UInteger
            Get
                Return Shorts_To_UInteger(Registri(NReg.DIG_OUT_ENERGY_RATIO_L).Valore, Registri(NReg.DIG_OUT_ENERGY_RATIO_M).Valore)
            End Get
            Set(ByVal Value As UInteger)
                Registri(NReg.DIG_OUT_ENERGY_RATIO_L).Valore = LoShort(Value)
                Registri(NReg.DIG_OUT_ENERGY_RATIO_M).Valore = HiShort(Value)
            End Set
        End Property
        ''' <summary>
        ''' Single over indices 42 (_M) and 43 (_L), handled like StartScale.
        ''' </summary>
        Public Property ENERGY_RATIO() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.ENERGY_RATIO_L).Valore, Registri(NReg.ENERGY_RATIO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.ENERGY_RATIO_L).Valore = LoShort(Value)
                Registri(NReg.ENERGY_RATIO_M).Valore = HiShort(Value)
            End Set
        End Property
        ''' <summary>
        ''' Returns a new empty list on each call; this class adds no entries of its own.
        ''' </summary>
        Public Overrides Function ParametriStampa() As ArrayList
            Dim a As ArrayList = New ArrayList
            Return a
        End Function
        ''' <summary>
        ''' Reads the INI's current section name and assigns it back, so after the call the section
        ''' is still the one Carica selected; a Nothing INI returns at once.
        ''' </summary>
        Private Sub readFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End Sub
        ''' <summary>
        ''' Mirrors readFromIni: the same Nothing check and the same read and reassignment of
        ''' Sezione, with no keys written.
        ''' </summary>
        Private Sub writeToIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End Sub
        ''' <summary>
        ''' Runs the base load first, then sets ini.Sezione to sezione so readFromIni starts from
        ''' that section whatever the base call left selected. If ini is Nothing, this line or the
        ''' base call throws before readFromIni's own guard is reached.
        ''' </summary>
        Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub
        ''' <summary>
        ''' Two-argument form, forwarding with oldZNET set to False.
        ''' </summary>
        Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            Carica(ini, sezione, False)
        End Sub
        ''' <summary>
        ''' Same order as Carica: base save, select the section, then writeToIni.
        ''' </summary>
        Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub
    End Class
    ''' <summary>
    ''' Register map with a signed baud word, a separate delay word, input and output limits stored
    ''' in fixed units, and one reading carried as a Single pair.
    ''' </summary>
    Public Class Z204
        Inherits Modulo
        ''' <summary>
        ''' Unlike Z203_1, ADDR sits at index 5 and the delay has its own DELAY word, so BAUDR is
        ''' not shared between two properties.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID = 0
            FW_CODE = 1
            BAUDR = 2
            SCALE_OUTSET = 3
            DELAY = 4
            ADDR = 5
            INPUT_START = 6
            INPUT_STOP = 7
            CURRENT_OUT_START = 8
            CURRENT_OUT_STOP = 9
            VOLTAGE_OUT_START = 10
            VOLTAGE_OUT_STOP = 11
            STATUS = 12
            VRMS_INT = 13
            VRMS_FLOAT_M = 14
            VRMS_FLOAT_L = 15
            COMMAND = 16
        End Enum
        ''' <summary>
        ''' Public reset code; this class only declares it.
        ''' </summary>
        Public Const CMD_RESET As UShort = &HC1A0
        Sub New()
        End Sub
        ''' <summary>
        ''' Address in the high byte of ADDR (index 5); the low byte holds parity in bits 0-1,
        ''' handled by Parità as in Z203_1.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Same packing as Z203_1.Parità: bits 0-1 are parity, and bits 2-7 are kept by dividing
        ''' and multiplying by 4.
        ''' </summary>
        Public Property Parità() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim RitardoComm As Integer = Registri(NReg.ADDR).LoByte \ 4
                Registri(NReg.ADDR).LoByte = CByte(Value + RitardoComm * 4)
            End Set
        End Property
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR).Valore
            End Get
            Set(ByVal Value As Integer)
                ' BaudRate reads and writes the whole BAUDR word as a signed value.
                ' RitardoComunicazione is kept in the separate DELAY register.
                Registri(NReg.BAUDR).Valore = Value
            End Set
        End Property
        ''' <summary>
        ''' Whole DELAY word read and written as unsigned.
        ''' </summary>
        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.DELAY).ValoreUnsigned
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.DELAY).ValoreUnsigned = Value
            End Set
        End Property
        ''' <summary>
        ''' Input scale code in bits 0-1 of SCALE_OUTSET; the setter clears those two bits with
        ''' &amp;HFFFC and adds the masked value, keeping OutSet in bit 2 and every higher bit.
        ''' Example: word 6 (bit 2 set, scale 2), setting 1 gives (6 And &amp;HFFFC) + 1 = 4 + 1 =
        ''' 5; setting 7 adds only 7 And 3 = 3.
        ''' </summary>
        Public Property InputScale() As Integer
            Get
                Return Registri(NReg.SCALE_OUTSET).ValoreUnsigned And &H3
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SCALE_OUTSET).ValoreUnsigned = (Registri(NReg.SCALE_OUTSET).ValoreUnsigned And &HFFFC) + (Value And &H3)
            End Set
        End Property
        ''' <summary>
        ''' Bit 2 of SCALE_OUTSET exposed as 0 or 1; the setter sets the bit for any positive Value
        ''' and clears it for zero or a negative one.
        ''' </summary>
        Public Property OutSet() As Integer
            Get
                If Registri(NReg.SCALE_OUTSET)(2) Then
                    Return 1
                Else
                    Return 0
                End If
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SCALE_OUTSET)(2) = (Value > 0)
            End Set
        End Property
        ''' <summary>
        ''' Input limits are stored in tenths as unsigned words: 12.3 is written as 123 and read
        ''' back as 123 / 10.0F = 12.3, and dividing by a Single literal keeps the result a Single.
        ''' </summary>
        Public Property InputStart() As Single
            Get
                Return Registri(NReg.INPUT_START).ValoreUnsigned / 10.0F
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.INPUT_START).ValoreUnsigned = Value * 10
            End Set
        End Property
        ''' <summary>
        ''' Upper input limit, same tenths scaling as InputStart.
        ''' </summary>
        Public Property InputStop() As Single
            Get
                Return Registri(NReg.INPUT_STOP).ValoreUnsigned / 10.0F
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.INPUT_STOP).ValoreUnsigned = Value * 10
            End Set
        End Property
        ''' <summary>
        ''' Output limits are stored in thousandths: 4.0 is written as 4000 and 20.0 as 20000, and
        ''' read back by dividing by 1000.0F.
        ''' </summary>
        Public Property CurrentOutStart() As Single
            Get
                Return Registri(NReg.CURRENT_OUT_START).ValoreUnsigned / 1000.0F
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.CURRENT_OUT_START).ValoreUnsigned = Value * 1000
            End Set
        End Property
        Public Property CurrentOutStop() As Single
            Get
                Return Registri(NReg.CURRENT_OUT_STOP).ValoreUnsigned / 1000.0F
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.CURRENT_OUT_STOP).ValoreUnsigned = Value * 1000
            End Set
        End Property
        ''' <summary>
        ''' Voltage limits use the same factor of 1000 as the current limits above.
        ''' </summary>
        Public Property VoltageOutStart() As Single
            Get
                Return Registri(NReg.VOLTAGE_OUT_START).ValoreUnsigned / 1000.0F
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.VOLTAGE_OUT_START).ValoreUnsigned = Value * 1000
            End Set
        End Property
        Public Property VoltageOutStop() As Single
            Get
                Return Registri(NReg.VOLTAGE_OUT_STOP).ValoreUnsigned / 1000.0F
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.VOLTAGE_OUT_STOP).ValoreUnsigned = Value * 1000
            End Set
        End Property
        ''' <summary>
        ''' Single joined from VRMS_FLOAT_L (15) and VRMS_FLOAT_M (14), same order as Z203_1; the
        ''' signed word VRMS_INT at 13 has no property here.
        ''' </summary>
        Public ReadOnly Property VRMS_FLOAT() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.VRMS_FLOAT_L).Valore, Registri(NReg.VRMS_FLOAT_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Reports the COMMAND index, 16; the flags below read STATUS at 12 directly.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.COMMAND
            End Get
        End Property
        ''' <summary>
        ''' Bit 0 of STATUS; FlashTaratureError reads bit 1.
        ''' </summary>
        Public ReadOnly Property FlashSettingError() As Boolean
            Get
                Return Registri(NReg.STATUS)(0)
            End Get
        End Property
        Public ReadOnly Property FlashTaratureError() As Boolean
            Get
                Return Registri(NReg.STATUS)(1)
            End Get
        End Property
        ''' <summary>
        ''' Returns a new empty list on each call, as in Z203_1.
        ''' </summary>
        Public Overrides Function ParametriStampa() As ArrayList
            Dim a As ArrayList = New ArrayList
            Return a
        End Function
        ''' <summary>
        ''' Same section handling as Z203_1: the current section name is read and assigned back, and
        ''' Nothing returns at once.
        ''' </summary>
        Private Sub readFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End Sub
        Private Sub writeToIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End Sub
        ''' <summary>
        ''' Same sequence as Z203_1.Carica: base load, select sezione, then readFromIni.
        ''' </summary>
        Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub
        Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            Carica(ini, sezione, False)
        End Sub
        ''' <summary>
        ''' Base save, select the section, then writeToIni.
        ''' </summary>
        Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub
    End Class
    ''' <summary>
    ''' Register map with two AIN channels, DIN and DOUT settings, four totals and four counters as
    ''' word pairs, and two sets of serial settings (address byte, parity, stop bits, baud) numbered
    ''' 1 and 2.
    ''' </summary>
    Public Class Z4DI2AI2DO
        Inherits Modulo
        ''' <summary>
        ''' Readings come first and configuration after, with ADDR last at 55. Each TOTn and CNTn
        ''' pair keeps the _M word before the _L word, and consecutive pairs are two indices apart,
        ''' which Total and Counter rely on.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID = 0
            FW_CODE = 1
            STATUS = 2
            AIN1 = 3
            AIN1ENG = 4
            AIN2 = 5
            AIN2ENG = 6
            OUTPUTS = 7
            INPUTS = 8
            TOT1_M = 9
            TOT1_L = 10
            TOT2_M = 11
            TOT2_L = 12
            TOT3_M = 13
            TOT3_L = 14
            TOT4_M = 15
            TOT4_L = 16
            CNT1_M = 17
            CNT1_L = 18
            CNT2_M = 19
            CNT2_L = 20
            CNT3_M = 21
            CNT3_L = 22
            CNT4_M = 23
            CNT4_L = 24
            AIN1ADC = 25
            AIN2ADC = 26
            AIN_INPUT_SPEED = 27
            FILTER_AIN1 = 28
            TYPE_AIN1 = 29
            SCALE_START_AIN1 = 30
            SCALE_STOP_AIN1 = 31
            ENG_SCALE_START_AIN1 = 32
            ENG_SCALE_STOP_AIN1 = 33
            FILTER_AIN2 = 34
            TYPE_AIN2 = 35
            SCALE_START_AIN2 = 36
            SCALE_STOP_AIN2 = 37
            ENG_SCALE_START_AIN2 = 38
            ENG_SCALE_STOP_AIN2 = 39
            FILTER_DIN1 = 40
            FILTER_DIN2 = 41
            FILTER_DIN3 = 42
            FILTER_DIN4 = 43
            TYPE_DIN = 44
            DOUT_FAIL_MODE = 45
            DOUT_FAIL_TIMEOUT = 46
            DOUT1_FAIL_VALUE = 47
            DOUT2_FAIL_VALUE = 48
            BAUDR1 = 49
            PARITY1 = 50
            TIMEOUT1 = 51
            BAUDR2 = 52
            PARITY2 = 53
            TIMEOUT2 = 54
            ADDR = 55
        End Enum
        ''' <summary>
        ''' Public reset code; this class only declares it.
        ''' </summary>
        Public Const CMD_RESET As UShort = &HC1A0
        ''' <summary>
        ''' Flag held only in this object and reached through the two ResetEnergia overloads; no
        ''' register stores it.
        ''' </summary>
        Private mResetEnergia As Boolean = False
        Sub New()
        End Sub
        ''' <summary>
        ''' ADDR (index 55) holds two addresses: the high byte here and the low byte in
        ''' IndirizzoReg2, each a full byte.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property
        Public Property IndirizzoReg2() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).LoByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Parity for set 1 is in bits 0-1 of PARITY1's high byte, packed like Z203_1.Parità with
        ''' bits 2-7 kept; the low byte of the same word holds StopBits1. Parità2 does the same on
        ''' PARITY2.
        ''' </summary>
        Public Property Parità() As Integer
            Get
                Return Registri(NReg.PARITY1).HiByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim RitardoComm As Integer = Registri(NReg.PARITY1).HiByte \ 4
                Registri(NReg.PARITY1).HiByte = CByte(Value + RitardoComm * 4)
            End Set
        End Property

        Public Property Parità2() As Integer
            Get
                Return Registri(NReg.PARITY2).HiByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim RitardoComm As Integer = Registri(NReg.PARITY2).HiByte \ 4
                Registri(NReg.PARITY2).HiByte = CByte(Value + RitardoComm * 4)
            End Set
        End Property

        ''' <summary>
        ''' BAUDR1 stores the rate divided by 10 so it fits one unsigned word: 115200 is written as
        ''' 11520 and read back as 115200. Integer division drops the last digit, so 9605 is stored
        ''' as 960 and reads 9600.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR1).ValoreUnsigned * 10
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR1).ValoreUnsigned = Value \ 10
            End Set
        End Property
        ''' <summary>
        ''' Rate for set 2, stored divided by 10 like BaudRate.
        ''' </summary>
        Public Property BaudRate2() As Integer
            Get
                Return Registri(NReg.BAUDR2).ValoreUnsigned * 10
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR2).ValoreUnsigned = Value \ 10
            End Set
        End Property
        ''' <summary>
        ''' Bit 0 of PARITY1's low byte, returned as 0 or 1. The setter writes the whole low byte as
        ''' 0 or 1 (any nonzero Value gives 1), so other bits of that byte are cleared; the high
        ''' byte with parity is not assigned here.
        ''' </summary>
        Public Property StopBits1() As Integer
            Get
                Return Registri(NReg.PARITY1).LoByte And &H1
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.PARITY1).LoByte = 0
                Else
                    Registri(NReg.PARITY1).LoByte = 1
                End If
            End Set
        End Property
        ''' <summary>
        ''' StopBits1's rule applied to PARITY2's low byte.
        ''' </summary>
        Public Property StopBits2() As Integer
            Get
                Return Registri(NReg.PARITY2).LoByte And &H1
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.PARITY2).LoByte = 0
                Else
                    Registri(NReg.PARITY2).LoByte = 1
                End If
            End Set
        End Property

        ''' <summary>
        ''' Status bits: 0 is OutputFail, 1 and 2 are AIN1 underflow and overflow, 3 and 4 are AIN2
        ''' underflow and overflow.
        ''' </summary>
        Public ReadOnly Property OutputFail() As Boolean
            Get
                Return Registri(NReg.STATUS)(0)
            End Get
        End Property
        Public ReadOnly Property AIN1underflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(1)
            End Get
        End Property
        Public ReadOnly Property AIN1overflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(2)
            End Get
        End Property
        Public ReadOnly Property AIN2underflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(3)
            End Get
        End Property
        Public ReadOnly Property AIN2overflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(4)
            End Get
        End Property

        ''' <summary>
        ''' Unsigned words passed through with no range check, here and for the two AIN filters
        ''' below.
        ''' </summary>
        Public Property AinInputSpeed() As UShort
            Get
                Return Registri(NReg.AIN_INPUT_SPEED).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.AIN_INPUT_SPEED).ValoreUnsigned = Value
            End Set
        End Property

        Public Property FilterAin1() As UShort
            Get
                Return Registri(NReg.FILTER_AIN1).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.FILTER_AIN1).ValoreUnsigned = Value
            End Set
        End Property

        Public Property FilterAin2() As UShort
            Get
                Return Registri(NReg.FILTER_AIN2).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.FILTER_AIN2).ValoreUnsigned = Value
            End Set
        End Property

        ''' <summary>
        ''' The type, mode and fail-value properties below all normalise to 0 or 1: any nonzero word
        ''' reads 1, and any nonzero Value is written as 1.
        ''' </summary>
        Public Property TypeAin1() As Integer
            Get
                If Registri(NReg.TYPE_AIN1).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.TYPE_AIN1).ValoreUnsigned = 0
                Else
                    Registri(NReg.TYPE_AIN1).ValoreUnsigned = 1
                End If
            End Set
        End Property

        Public Property TypeAin2() As Integer
            Get
                If Registri(NReg.TYPE_AIN2).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.TYPE_AIN2).ValoreUnsigned = 0
                Else
                    Registri(NReg.TYPE_AIN2).ValoreUnsigned = 1
                End If
            End Set
        End Property

        ''' <summary>
        ''' Scale limits are signed single words passed through as they are; nothing checks that
        ''' start is below stop.
        ''' </summary>
        Public Property ScaleStartAin1() As Short
            Get
                Return Registri(NReg.SCALE_START_AIN1).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.SCALE_START_AIN1).Valore = Value
            End Set
        End Property
        Public Property ScaleStartAin2() As Short
            Get
                Return Registri(NReg.SCALE_START_AIN2).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.SCALE_START_AIN2).Valore = Value
            End Set
        End Property
        Public Property ScaleStopAin1() As Short
            Get
                Return Registri(NReg.SCALE_STOP_AIN1).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.SCALE_STOP_AIN1).Valore = Value
            End Set
        End Property
        Public Property ScaleStopAin2() As Short
            Get
                Return Registri(NReg.SCALE_STOP_AIN2).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.SCALE_STOP_AIN2).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' ENG_ limits, also plain signed words with no conversion.
        ''' </summary>
        Public Property EngScaleStartAin1() As Short
            Get
                Return Registri(NReg.ENG_SCALE_START_AIN1).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.ENG_SCALE_START_AIN1).Valore = Value
            End Set
        End Property
        Public Property EngScaleStartAin2() As Short
            Get
                Return Registri(NReg.ENG_SCALE_START_AIN2).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.ENG_SCALE_START_AIN2).Valore = Value
            End Set
        End Property
        Public Property EngScaleStopAin1() As Short
            Get
                Return Registri(NReg.ENG_SCALE_STOP_AIN1).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.ENG_SCALE_STOP_AIN1).Valore = Value
            End Set
        End Property
        Public Property EngScaleStopAin2() As Short
            Get
                Return Registri(NReg.ENG_SCALE_STOP_AIN2).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.ENG_SCALE_STOP_AIN2).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' Default indexed property, so instance(i) reaches the DIN filters. index is zero-based: 0
        ''' to 3 map to FILTER_DIN1 to FILTER_DIN4 (indices 40 to 43); index 4 would land on
        ''' TYPE_DIN at 44, and nothing here checks the range.
        ''' </summary>
        Default Public Property FilterDin(ByVal index As Integer) As UShort
            Get
                Return Registri(NReg.FILTER_DIN1 + index).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.FILTER_DIN1 + index).ValoreUnsigned = Value
            End Set
        End Property
        Public Property TypeDin() As Integer
            Get
                If Registri(NReg.TYPE_DIN).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.TYPE_DIN).ValoreUnsigned = 0
                Else
                    Registri(NReg.TYPE_DIN).ValoreUnsigned = 1
                End If
            End Set
        End Property

        Public Property DoutFailMode() As Integer
            Get
                If Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 0
                Else
                    Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 1
                End If
            End Set
        End Property

        ''' <summary>
        ''' Whole DOUT_FAIL_TIMEOUT word as unsigned, unchecked.
        ''' </summary>
        Public Property DoutFailTimeout() As UShort
            Get
                Return Registri(NReg.DOUT_FAIL_TIMEOUT).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.DOUT_FAIL_TIMEOUT).ValoreUnsigned = Value
            End Set
        End Property

        Public Property DoutFailValue1() As Integer
            Get
                If Registri(NReg.DOUT1_FAIL_VALUE).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.DOUT1_FAIL_VALUE).ValoreUnsigned = 0
                Else
                    Registri(NReg.DOUT1_FAIL_VALUE).ValoreUnsigned = 1
                End If
            End Set
        End Property

        Public Property DoutFailValue2() As Integer
            Get
                If Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 0
                Else
                    Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 1
                End If
            End Set
        End Property


        ' INPUT SECTION

        Public ReadOnly Property Ain1() As Short
            Get
                ' Readings: signed words for the AIN values, and whole unsigned words for the
                ' OUTPUTS and INPUTS registers.
                Return Registri(NReg.AIN1).Valore
            End Get
        End Property

        Public ReadOnly Property Ain2() As Short
            Get
                Return Registri(NReg.AIN2).Valore
            End Get
        End Property

        Public ReadOnly Property Ain1Eng() As Short
            Get
                Return Registri(NReg.AIN1ENG).Valore
            End Get
        End Property

        Public ReadOnly Property Ain2Eng() As Short
            Get
                Return Registri(NReg.AIN2ENG).Valore
            End Get
        End Property
        ''' <summary>
        ''' Whole OUTPUTS word as unsigned; this class offers no setter for it.
        ''' </summary>
        Public ReadOnly Property Outputs() As UShort
            Get
                Return Registri(NReg.OUTPUTS).ValoreUnsigned
            End Get
        End Property
        Public ReadOnly Property Inputs() As UShort
            Get
                Return Registri(NReg.INPUTS).ValoreUnsigned
            End Get
        End Property
        ''' <summary>
        ''' Zero-based index over the four totals: the pair is at TOT1_L + 2 * index and TOT1_M + 2
        ''' * index. Example: index 2 joins word 14 (TOT3_L) with word 13 (TOT3_M). The setter
        ''' splits the value back into the same two words.
        ''' </summary>
        Public Property Total(ByVal index As Integer) As UInteger
            Get
                Return Shorts_To_UInteger(Registri(NReg.TOT1_L + index * 2).Valore, Registri(NReg.TOT1_M + index * 2).Valore)
            End Get
            Set(ByVal Value As UInteger)
                Registri(NReg.TOT1_L + index * 2).Valore = LoShort(Value)
                Registri(NReg.TOT1_M + index * 2).Valore = HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Same stepping over the CNT pairs: index 0 uses words 18 and 17, index 3 words 24 and 23.
        ''' </summary>
        Public Property Counter(ByVal index As Integer) As UInteger
            Get
                Return Shorts_To_UInteger(Registri(NReg.CNT1_L + index * 2).Valore, Registri(NReg.CNT1_M + index * 2).Valore)
            End Get
            Set(ByVal Value As UInteger)
                Registri(NReg.CNT1_L + index * 2).Valore = LoShort(Value)
                Registri(NReg.CNT1_M + index * 2).Valore = HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Fixed index 16, given as a number rather than an NReg member.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 16
            End Get
        End Property

        ''' <summary>
        ''' ResetEnergia is overloaded as a getter function and a setter sub around mResetEnergia;
        ''' nothing else in this class reads or changes the flag.
        ''' </summary>
        Public Function ResetEnergia() As Boolean
            Return Me.mResetEnergia
        End Function

        Public Sub ResetEnergia(ByVal value As Boolean)
            Me.mResetEnergia = value
        End Sub
        ''' <summary>
        ''' Returns a new empty list on each call.
        ''' </summary>
        Public Overrides Function ParametriStampa() As ArrayList
            Dim a As ArrayList = New ArrayList
            Return a
        End Function
        ''' <summary>
        ''' Same section handling as the other two classes.
        ''' </summary>
        Private Sub readFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End Sub
        Private Sub writeToIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End Sub
        ''' <summary>
        ''' Base load, select sezione, then readFromIni, as in Z203_1.
        ''' </summary>
        Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub
        Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            Carica(ini, sezione, False)
        End Sub
        ''' <summary>
        ''' Base save, select the section, then writeToIni.
        ''' </summary>
        Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub
    End Class


End Namespace
