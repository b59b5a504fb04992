' Maps the settings and readings of a ZSG module onto its numbered registers. The registers are
' held in the inherited Registri collection and indexed by NReg. Each property reads or writes
' register contents directly: a whole signed or unsigned value, one byte, single bits, or a Single
' split across an _H/_L register pair. Several properties share one register, so setters that
' write a byte or a bit field keep the neighbouring bits intact. The two banks of eight DIP
' switches live in the DIP_SWITCH register and are reached through DIP1 and DIP2. DIP1 is the
' default property, so Me(n) means DIP1(n). Carica and Salva call the base implementation first
' and then select the given INI section.
#Region "Imports"

Imports Landador.Utils.Converter
Imports Landador.Comunicazione
Imports Landador.Configurazione

#End Region

Namespace Moduli
''' <summary>
''' Extends Modulo; all state lives in the inherited Registri, so this class declares no fields of
''' its own.
''' </summary>
Public Class ZSG
    Inherits Modulo

#Region "Costanti"

    Public Const CMD_RESET As UShort = &HABAC

#End Region

#Region "Enum"

    ''' <summary>
    ''' Register indices used with Registri. Each _H/_L pair stores the two halves of one Single,
    ''' and STATUS, DIP_SWITCH and DIGITAL_OUT_TYPE are read bit by bit.
    ''' </summary>
    Public Enum NReg
        MACHINE_ID = 0
        FIRMWARE_VERSION = 1
        ADC_POLARITY = 2
        ADDR = 3
        BAUDR = 4
        SENSE_RATIO_FL_H = 5
        SENSE_RATIO_FL_L = 6
        FONDO_SCALA_FL_H = 7
        FONDO_SCALA_FL_L = 8
        PESO_NOTO_FL_H = 9
        PESO_NOTO_FL_L = 10
        MAXOUT_FL_H = 11
        MAXOUT_FL_L = 12
        MINOUT_FL_H = 13
        MINOUT_FL_L = 14
        THRES_FL_H = 15
        THRES_FL_L = 16
        D_PESO_FL_H = 17
        D_PESO_FL_L = 18
        D_TIME = 19
        DIGITAL_OUT_TYPE = 20
        CONFIG_FREQ_REJ = 21
        NR_CAMPIONI_TARE = 22
        ADC_VAL = 23
        PESATA = 24
        PESATA_FL_H = 25
        PESATA_FL_L = 26
        STATUS = 27
        DIP_SWITCH = 28
        COMMAND = 29
    End Enum

    ''' <summary>
    ''' Numbered the opposite way to ZSG2.Mode, where Fabbrica is 0 and PesoCampione is 1, so
    ''' numeric values of the two enums cannot be exchanged.
    ''' </summary>
    Public Enum Mode
        PesoCampione = 0
        Fabbrica = 1
    End Enum

    ' 0=negative, 1=positive
    Public Enum Polarity
        Bipolare = 0
        Unipolare = 1
    End Enum

#End Region

#Region "Property"

    ' Solo per ZSG+
    ' Default=Bipolare, Unipolare=positive
    Public Property AdcPolarity() As Boolean
        Get
            ' Only bit 0 of the ADC_POLARITY register is read or written; the other bits of that
            ' register are left as they are.
            Return Me.Registri(NReg.ADC_POLARITY)(0)
        End Get
        Set(ByVal Value As Boolean)
            Me.Registri(NReg.ADC_POLARITY)(0) = Value
        End Set
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address occupies the high byte of ADDR while Parity lives in the low byte, so
            ' each property writes only its own byte.
            Return Me.Registri(NReg.ADDR).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.ADDR).HiByte = Value
        End Set
    End Property

    Public Property Parity() As Integer
        Get
            ' Parity is the lowest two bits of ADDR's low byte, taken as LoByte Mod 4, which gives
            ' 0 to 3.
            Return Me.Registri(NReg.ADDR).LoByte Mod 4
        End Get
        Set(ByVal Value As Integer)
            ' Mult keeps the low byte's upper six bits. With LoByte 13 (binary 1101), Mult is 3,
            ' and setting parity 2 writes 2 + 3 * 4 = 14.
            Dim Mult As Integer = Me.Registri(NReg.ADDR).LoByte \ 4

            ' Value is not masked, so anything above 3 adds into the upper bits instead of staying
            ' in the two-bit field.
            Me.Registri(NReg.ADDR).LoByte = Value + Mult * 4
        End Set
    End Property

    Public Overrides Property BaudRate() As Integer
        Get
            ' BAUDR is split: the high byte holds the baud setting and the low byte holds
            ' RitardoComunicazione.
            Return Me.Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.BAUDR).HiByte = Value
        End Set
    End Property

    'Solo ZSG+ [ms] 0,0.1,0.2,0.4,0.8,1.6,3.2,6.4,128 (default)
    Public Property RitardoComunicazione() As Integer
        Get
            Return Me.Registri(NReg.BAUDR).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.BAUDR).LoByte = Value
        End Set
    End Property

    ' 0=2400, 1=4800 (default), 2=9600, 3=19200
    Public Property BaudRateDip() As Integer
        Get
            ' Me(n) calls the default property DIP1, so switches 1 and 2 form a two-bit code with
            ' switch 1 as the high bit. For example, switch 1 on and switch 2 off gives 2.
            If Me(1) Then
                If Me(2) Then Return 3
                Return 2
            Else
                If Me(2) Then Return 1
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            ' Value is the index in the Baudrate table (1 = 2400), one above the switch code.
            Value -= 1
            ' After the shift, values are clamped to 0..3, so an input of 0 or 1 gives code 0 and
            ' 9 gives code 3. The getter returns the code, not the table index, so writing 3 reads
            ' back as 2.
            If Value < 0 Then Value = 0
            If Value > 3 Then Value = 3

            Select Case Value
                Case 0
                    Me(1) = False
                    Me(2) = False
                Case 1
                    Me(1) = False
                    Me(2) = True
                Case 2
                    Me(1) = True
                    Me(2) = False
                Case 3
                    Me(1) = True
                    Me(2) = True
            End Select
        End Set
    End Property

    Public Property IndirizzoRegDip() As Integer
        Get
            ' Switches 3 to 8 form a six-bit address with switch 3 as the most significant bit.
            ' CInt(True) is -1 in Visual Basic, so the sum is zero or negative, and Math.Abs turns
            ' it into 0..63.
            Return Math.Abs(CInt(Me(3)) * 32 + _
                CInt(Me(4)) * 16 + _
                CInt(Me(5)) * 8 + _
                CInt(Me(6)) * 4 + _
                CInt(Me(7)) * 2 + _
                CInt(Me(8)))
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 63 Then Value = 63

            ' Clamping to 0..63 keeps the padded binary string at exactly six characters. Each "0"
            ' or "1" character converts through CBool into one switch: 37 gives 100101, which
            ' turns on switches 3, 6 and 8.
            Dim Bin As String = System.Convert.ToString(Value, 2).PadLeft(6, "0"c)
            Me(3) = CBool(Bin(0).ToString)
            Me(4) = CBool(Bin(1).ToString)
            Me(5) = CBool(Bin(2).ToString)
            Me(6) = CBool(Bin(3).ToString)
            Me(7) = CBool(Bin(4).ToString)
            Me(8) = CBool(Bin(5).ToString)
        End Set
    End Property

    ' Dip-switch2 = Digital/Analogica, falso (non collegato) = analogica.
    Public Property IsDO() As Boolean
        Get
            ' Switch 1 of bank 2 is bit 7 of DIP_SWITCH; true selects digital output and false
            ' analog.
            Return Me.DIP2(1)
        End Get
        Set(ByVal Value As Boolean)
            Me.DIP2(1) = Value
        End Set
    End Property

    ' Solo ZSG+
    ' Dip-switch2(2-3), tipo out analogica: 0=disabilitata, 1=peso netto, 2=peso lordo, 3=peso tara
    Public Property TipoAO() As Integer
        Get
            ' Switch 2 is the high bit and switch 3 the low bit of the analog output type, so
            ' switch 2 off with switch 3 on gives 1.
            If Me.DIP2(2) = True Then
                If Me.DIP2(3) = True Then
                    Return 3
                Else
                    Return 2
                End If
            Else
                If Me.DIP2(3) = True Then
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            ' Values outside 0..3 are clamped before the two switches are set, so -5 clears both
            ' and 7 sets both.
            If Value < 0 Then Value = 0
            If Value > 3 Then Value = 3

            Select Case Value
                Case 0
                    Me.DIP2(2) = False
                    Me.DIP2(3) = False
                Case 1
                    Me.DIP2(2) = False
                    Me.DIP2(3) = True
                Case 2
                    Me.DIP2(2) = True
                    Me.DIP2(3) = False
                Case 3
                    Me.DIP2(2) = True
                    Me.DIP2(3) = True
            End Select
        End Set
    End Property

    ' Solo per ZSG
    ' Dip-switch2(4-5): configura comportamento modulo
    ' 0 = Funzionamento con uscita digitale
    ' 1 = Funzionamento standard
    Public Property OpMode() As Integer
        Get
            ' The getter decodes switches 4 and 5 into 0..3, but the setter can only produce 0 or
            ' 1.
            If DIP2(4) = True Then
                If DIP2(5) = True Then
                    Return 3
                Else
                    Return 2
                End If
            Else
                If DIP2(5) = True Then
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 1 Then Value = 1

            ' Switch 4 is always cleared. IIf returns an Object holding 1 or 0, which converts to
            ' True or False for switch 5.
            DIP2(4) = False
            DIP2(5) = IIf(Value = 1, 1, 0)
        End Set
    End Property

    ' Dip-switch2(6-8): configura mV/V
    ' 000 = 0.5 mV/V
    ' 001 = 1 mV/V
    ' 010 = 1.5 mV/V
    ' 011 = 2 mV/V
    ' 100 = 2.5 mV/V
    ' 101 = 3 mV/V
    Public Property CellSens() As Integer
        Get
            ' Switches 6, 7 and 8 form a three-bit code with switch 6 highest. Math.Abs again
            ' undoes the -1 that CInt gives for True, so 011 reads as 3.
            Return Math.Abs(CInt(DIP2(6)) * 4 + _
                        CInt(DIP2(7)) * 2 + _
                        CInt(DIP2(8)))
        End Get
        Set(ByVal Value As Integer)
            ' Value is not clamped. For 8 the string is 1000, and only its first three characters
            ' are used, so switch 6 is set and switches 7 and 8 are cleared.
            Dim Bin As String = System.Convert.ToString(Value, 2).PadLeft(3, "0"c)
            DIP2(6) = CBool(Bin(0).ToString)
            DIP2(7) = CBool(Bin(1).ToString)
            DIP2(8) = CBool(Bin(2).ToString)
        End Set
    End Property

    ' [mV/V]
    Public Property SENSE_RATIO_FL() As Single
        Get
            ' Passes the _L register first and the _H register second to Shorts_To_Single. The
            ' setter stores LoShort into _L and HiShort into _H, the same pairing, and each float
            ' property below follows this pattern with its own pair.
            Return Shorts_To_Single(Me.Registri(NReg.SENSE_RATIO_FL_L).Valore, Me.Registri(NReg.SENSE_RATIO_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.SENSE_RATIO_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.SENSE_RATIO_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property FONDO_SCALA_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.FONDO_SCALA_FL_L).Valore, Me.Registri(NReg.FONDO_SCALA_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.FONDO_SCALA_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.FONDO_SCALA_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    'Cifre dopo la virgola: fondo scala=999999 -> peso noto=99999.9
    Public Property PESO_NOTO_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.PESO_NOTO_FL_L).Valore, Me.Registri(NReg.PESO_NOTO_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.PESO_NOTO_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.PESO_NOTO_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property MAXOUT_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.MAXOUT_FL_L).Valore, Me.Registri(NReg.MAXOUT_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.MAXOUT_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.MAXOUT_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    'Cifre dopo la virgola: fondo scala=999999 -> minimo out=99999.9
    Public Property MINOUT_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.MINOUT_FL_L).Valore, Me.Registri(NReg.MINOUT_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.MINOUT_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.MINOUT_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property THRES_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.THRES_FL_L).Valore, Me.Registri(NReg.THRES_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.THRES_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.THRES_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    Public Property D_PESO_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.D_PESO_FL_L).Valore, Me.Registri(NReg.D_PESO_FL_H).Valore)
        End Get
        Set(ByVal Value As Single)
            Me.Registri(NReg.D_PESO_FL_L).Valore = LoShort(Value)
            Me.Registri(NReg.D_PESO_FL_H).Valore = HiShort(Value)
        End Set
    End Property

    'Valore [s]: 0.1s (11111111=6375us)
    Public Property D_TIME() As Double
        Get
            ' Stored as tenths of a second: 1.5 s is written as 15 and read back as 15 / 10.0 =
            ' 1.5.
            Return Me.Registri(NReg.D_TIME).ValoreUnsigned / 10.0
        End Get
        Set(ByVal Value As Double)
            ' Value * 10 is a Double that converts implicitly on assignment, so any fraction below
            ' a tenth of a second is rounded away.
            Me.Registri(NReg.D_TIME).ValoreUnsigned = Value * 10
        End Set
    End Property

    ' 1=NC relay polarity (default 1=NO, true=NC)
    Public Property DigOutNC() As Boolean
        Get
            ' Bit 7 lies in the low byte, and DigOutType's setter keeps it because it rewrites
            ' only bits 0 to 5.
            Return Me.Registri(NReg.DIGITAL_OUT_TYPE)(7)
        End Get
        Set(ByVal Value As Boolean)
            Me.Registri(NReg.DIGITAL_OUT_TYPE)(7) = Value
        End Set
    End Property

    ' [bit] 15, 0=infinita, 1=risoluzione variabile
    Public Property RisoluzioneInfinita() As Boolean
        Get
            ' Bit 15 is the top bit of the high byte, which Risoluzione also uses for its 7-bit
            ' field.
            Return Me.Registri(NReg.DIGITAL_OUT_TYPE)(15)
        End Get
        Set(ByVal Value As Boolean)
            Me.Registri(NReg.DIGITAL_OUT_TYPE)(15) = Value
        End Set
    End Property

    'Risoluzione = 0 if DIGITAL_OUT_TYPE[0:6]= 000000 b (default), D_PESO_FL usato come risoluzione base
    'Risoluzione in [g] per peso lordo + valore del registro se DIGITAL_OUT_TYPE[2]=00b (l'uscita digitale viene generata in maniera continua)
    Public Property Risoluzione() As Integer
        Get
            ' Resolution is the high byte without bit 15 (HiByte And &H7F). A zero field reads as
            ' 1, so the getter never returns 0.
            If (Me.Registri(NReg.DIGITAL_OUT_TYPE).HiByte And &H7F) > 0 Then
                Return (Me.Registri(NReg.DIGITAL_OUT_TYPE).HiByte And &H7F)
            End If

            Return 1
        End Get
        Set(ByVal Value As Integer)
            ' Writing HiByte would overwrite bit 15, so it is saved first and restored afterwards.
            ' The value is masked to seven bits, so 200 is stored as 72.
            Dim IsInfinita As Boolean = Me.Registri(NReg.DIGITAL_OUT_TYPE)(15)
            Me.Registri(NReg.DIGITAL_OUT_TYPE).HiByte = Value And &H7F
            Me.Registri(NReg.DIGITAL_OUT_TYPE)(15) = IsInfinita
        End Set
    End Property

    ' 00b = peso lordo
    ' 01b = peso netto
    ' 10b = abs(deltapeso) da ultima uscita
    ' 00b (default)
    Public Property DigOutType() As Integer
        Get
            ' The type is the low two bits of DIGITAL_OUT_TYPE.
            Return Me.Registri(NReg.DIGITAL_OUT_TYPE).Valore And 3
        End Get
        Set(ByVal Value As Integer)
            ' RPD keeps bits 6 and up, and the rebuild clears bits 2 to 5. With Valore 261
            ' (&H105), RPD is 4, and setting type 2 writes 2 + 256 = 258.
            Dim RPD As Integer = Me.Registri(NReg.DIGITAL_OUT_TYPE).Valore >> 6

            Me.Registri(NReg.DIGITAL_OUT_TYPE).Valore = (Value And 3) + (RPD << 6)
        End Set
    End Property

    Public Property FreqCamp() As UShort
        Get
            Return Me.Registri(NReg.CONFIG_FREQ_REJ).ValoreUnsigned
        End Get
        Set(ByVal Value As UShort)
            Me.Registri(NReg.CONFIG_FREQ_REJ).ValoreUnsigned = Value
        End Set
    End Property

    'Valore 01h = 1 (default), valori tra 1 e 100
    Public Property Nr_Campioni() As Byte
        Get
            ' Only the low byte holds the count. Stored values are clamped on read too, so a raw 0
            ' reads as 1 and 150 reads as 100.
            Dim n As Byte = Me.Registri(NReg.NR_CAMPIONI_TARE).LoByte
            If n < 1 Then n = 1
            If n > 100 Then n = 100

            Return n
        End Get
        Set(ByVal Value As Byte)
            ' The same 1..100 range is enforced before writing. Only the low byte is written, so
            ' TaraUltimoValore at bit 8 is preserved.
            If Value < 1 Then Value = 1
            If Value > 100 Then Value = 100

            Me.Registri(NReg.NR_CAMPIONI_TARE).LoByte = Value
        End Set
    End Property

    Public Property TaraUltimoValore() As Boolean
        Get
            Return Me.Registri(NReg.NR_CAMPIONI_TARE)(8)
        End Get
        Set(ByVal Value As Boolean)
            Me.Registri(NReg.NR_CAMPIONI_TARE)(8) = Value
        End Set
    End Property

    Public ReadOnly Property ADC_VAL() As Short
        Get
            Return Me.Registri(NReg.ADC_VAL).Valore
        End Get
    End Property

    Public ReadOnly Property Pesata() As Short
        Get
            Return Me.Registri(NReg.PESATA).Valore
        End Get
    End Property

    Public ReadOnly Property Pesata_FL() As Single
        Get
            Return Shorts_To_Single(Me.Registri(NReg.PESATA_FL_L).Valore, Me.Registri(NReg.PESATA_FL_H).Valore)
        End Get
    End Property

    Public ReadOnly Property PesataStabile() As Boolean
        Get
            ' The read-only flags in this group are single bits of STATUS (4, 2, 1 and 0); none of
            ' them has a setter here.
            Return Me.Registri(NReg.STATUS)(4)
        End Get
    End Property

    Public ReadOnly Property PesataLordaMinoreTara() As Boolean
        Get
            Return Me.Registri(NReg.STATUS)(2)
        End Get
    End Property

    Public ReadOnly Property PesataMaggioreFondoScala() As Boolean
        Get
            Return Me.Registri(NReg.STATUS)(1)
        End Get
    End Property

    Public ReadOnly Property SuperamentoSoglia() As Boolean
        Get
            Return Me.Registri(NReg.STATUS)(0)
        End Get
    End Property

    Default Public Property DIP1(ByVal n As Integer) As Boolean
        Get
            'Configurazione DIP
            If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")

            ' Switch n of bank 1 is bit 16 - n, so switch 1 is bit 15 and switch 8 is bit 8, all
            ' in the high byte. If n is outside 1..8, an exception is thrown before the register
            ' is touched.
            Return Me.Registri(NReg.DIP_SWITCH)(16 - n)
        End Get
        Set(ByVal Value As Boolean)
            'Configurazione DIP
            If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")

            Me.Registri(NReg.DIP_SWITCH)(16 - n) = Value
        End Set
    End Property

    Public Property DIP2(ByVal n As Integer) As Boolean
        Get
            'Configurazione DIP
            If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")

            ' Bank 2 uses the low byte at bit 8 - n, so switch 1 is bit 7 and switch 8 is bit 0.
            Return Me.Registri(NReg.DIP_SWITCH)(8 - n)
        End Get
        Set(ByVal Value As Boolean)
            'Configurazione DIP
            If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")

            Me.Registri(NReg.DIP_SWITCH)(8 - n) = Value
        End Set
    End Property

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Overrides the base property with the COMMAND register index, 29.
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
