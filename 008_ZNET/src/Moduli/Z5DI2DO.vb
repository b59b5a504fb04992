' Maps a digital module with five inputs and two outputs onto the register list it inherits.
' Configuration is packed into shared registers: SERIAL_DIN holds parity (bits 6 and 7), stop bits
' (bit 8) and input type (bit 15); FAIL_CONFIG holds the fail mode and both output fail values;
' UP_DOWN_COUNTER holds one direction bit per input. Per-input readings (32-bit counters, period,
' frequency, high and low times) are found by adding the input index to the first register of each
' group. Carica and Salva run the base load or save before selecting this module's ini section.
Imports Landador
Imports System.Xml.Serialization
Namespace Moduli
''' <summary>
''' Dispositivo digitale 5 segnali digitali, 2 uscite digitali.
''' </summary>
Public Class Z5DI2DO
    Inherits Modulo

    ''' <summary>
    ''' Positions are register indexes from MACHINE_ID = 0 to T_LOW5 = 41. The counter pairs start
    ''' at 12, PERIOD1 at 22, FREQUENCY1 at 27, T_HIGH1 at 32 and T_LOW1 at 37, and the index
    ''' arithmetic below needs each group to stay contiguous.
    ''' </summary>
    Public Enum NReg
        MACHINE_ID = 0
        FIRMWARE_VERSION
        COMMAND
        FAIL_CONFIG
        FAIL_DELAY
        SERIAL_DIN
        ADDR
        BAUDRATE
        COUNTER_FILTER
        UP_DOWN_COUNTER
        INPUTS_OUTPUT_FAIL
        OUTPUTS
        COUNTER1_M
        COUNTER1_L
        COUNTER2_M
        COUNTER2_L
        COUNTER3_M
        COUNTER3_L
        COUNTER4_M
        COUNTER4_L
        COUNTER5_M
        COUNTER5_L
        PERIOD1
        PERIOD2
        PERIOD3
        PERIOD4
        PERIOD5
        FREQUENCY1
        FREQUENCY2
        FREQUENCY3
        FREQUENCY4
        FREQUENCY5
        T_HIGH1
        T_HIGH2
        T_HIGH3
        T_HIGH4
        T_HIGH5
        T_LOW1
        T_LOW2
        T_LOW3
        T_LOW4
        T_LOW5
    End Enum
    ''' <summary>
    ''' Reg. CMD
    ''' </summary>
    Public Const RESET As UShort = &HC1A0
    ''' <summary>
    ''' Reg. CMD
    ''' </summary>
    Public Const STORE_CONFIG As UShort = &HC1C0

    ' Num. segnali di input + output
    Public Const NUM_INPUT As Integer = 5
    Public Const NUM_OUTPUT As Integer = 2

    ''' <summary>
    ''' Loops from 0 to NUM_INPUT inclusive, adding six False entries. mValToWrite is declared below
    ''' the constructor, but Visual Basic runs field initializers before the constructor body, so
    ''' the list already exists here.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To NUM_INPUT
            mValToWrite.Add(False)
        Next
    End Sub
    Private mValToWrite As New List(Of Boolean)
    <XmlIgnore()> _
    Public ReadOnly Property ValToWrite As List(Of Boolean)
        Get
            Return mValToWrite
        End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address is the low byte of ADDR, not the high byte used by the other modules.
            Return Registri(NReg.ADDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR).LoByte = value
        End Set
    End Property
    Public Property Parity() As Integer
        Get
            ' Two-bit decoding: with bit 6 clear the result is 0 whatever bit 7 holds. With bit 6
            ' set, the result is 1 if bit 7 is set and 2 otherwise.
            With Registri(NReg.SERIAL_DIN)
                If .Bit(6) Then
                    If .Bit(7) Then
                        Return 1
                    Else
                        Return 2
                    End If
                Else
                    Return 0
                End If
            End With
        End Get
        Set(ByVal sp As Integer)
            With Registri(NReg.SERIAL_DIN)
                Select Case sp
                    Case 0
                        .Bit(7) = False
                        .Bit(6) = False
                    Case 2
                        .Bit(7) = False
                        .Bit(6) = True
                    ' Any value other than 0 or 2 sets both bits, so 1, 3 and -1 all read back as
                    ' 1.
                    Case Else
                        .Bit(7) = True
                        .Bit(6) = True
                End Select
            End With
        End Set
    End Property
    Public Overrides Property BaudRate() As Integer
        Get
            ' Returns the raw register value with no scaling, unlike the divide-by-ten encoding in
            ' Z4DI2AI2DO_1.
            Return Registri(NReg.BAUDRATE).ValoreUnsigned
        End Get
        Set(ByVal sp As Integer)
            Registri(NReg.BAUDRATE).ValoreUnsigned = sp
        End Set
    End Property
    Public Property StopBits() As Integer
        Get
            If Registri(NReg.SERIAL_DIN).Bit(8) Then
                Return 1
            Else
                Return 0
            End If
        End Get
        Set(ByVal sp As Integer)
            ' Any non-zero value sets bit 8, which then reads back as 1.
            Registri(NReg.SERIAL_DIN).Bit(8) = (sp <> 0)
        End Set
    End Property
    ''' <summary>
    ''' Bits 0 to 2 of FAIL_CONFIG hold the fail mode and the two output fail values.
    ''' </summary>
    Public Property DoutFailMode() As Boolean
        Get
            Return Registri(NReg.FAIL_CONFIG).Bit(0)
        End Get
        Set(ByVal sp As Boolean)
            Registri(NReg.FAIL_CONFIG).Bit(0) = sp
        End Set
    End Property
    Public Property Dout1FailValue() As Integer
        Get
            If Registri(NReg.FAIL_CONFIG).Bit(1) = True Then
                Return 1
            Else
                Return 0
            End If
        End Get
        Set(ByVal set_FAIL_VALUE As Integer)
            ' Only a value of exactly 1 sets the bit; 2 or -1 clear it. In Z4DI2AI2DO_1, by
            ' contrast, any non-zero value is stored as 1.
            Registri(NReg.FAIL_CONFIG).Bit(1) = (set_FAIL_VALUE = 1)
        End Set
    End Property
    Public Property Dout2FailValue() As Integer
        Get
            If Registri(NReg.FAIL_CONFIG).Bit(2) Then
                Return 1
            Else
                Return 0
            End If
        End Get
        Set(ByVal set_FAIL_VALUE As Integer)
            Registri(NReg.FAIL_CONFIG).Bit(2) = (set_FAIL_VALUE = 1)
        End Set
    End Property
    Public Property DoutFailTimeout() As UInt16
        Get
            Return Registri(NReg.FAIL_DELAY).ValoreUnsigned
        End Get
        Set(ByVal set_FAIL_DELAY As UInt16)
            Registri(NReg.FAIL_DELAY).ValoreUnsigned = set_FAIL_DELAY
        End Set
    End Property
    Public Property FilterDin() As UInt16
        Get
            Return Registri(NReg.COUNTER_FILTER).ValoreUnsigned
        End Get
        Set(ByVal set_COUNTER_FILTER As UInt16)
            Registri(NReg.COUNTER_FILTER).ValoreUnsigned = set_COUNTER_FILTER
        End Set
    End Property
    Public Property TypeDin() As Integer
        Get
            ' Input type is bit 15 of SERIAL_DIN, not the UP_DOWN_COUNTER register, and only a
            ' value of exactly 1 sets it.
            If Registri(NReg.SERIAL_DIN).Bit(15) Then
                Return 1
            Else
                Return 0
            End If
        End Get
        Set(ByVal set_UP_DOWN_COUNTER As Integer)
            Registri(NReg.SERIAL_DIN).Bit(15) = (set_UP_DOWN_COUNTER = 1)
        End Set
    End Property
    ''' <summary>
    ''' Default indexed property: module(i) reads bit i of UP_DOWN_COUNTER as 0 or 1. Only a value
    ''' of exactly 1 sets the bit, and i is not range-checked.
    ''' </summary>
    Default Public Property CounterModeDown(ByVal index As Integer) As UInt16
        Get
            If Registri(NReg.UP_DOWN_COUNTER).Bit(index) Then
                Return 1
            Else
                Return 0
            End If
        End Get
        Set(ByVal sp As UInt16)
            Registri(NReg.UP_DOWN_COUNTER).Bit(index) = (sp = 1)
        End Set
    End Property
    Public ReadOnly Property OutputFail() As Boolean
        Get
            ' Bit 7 of the same register that Inputs returns whole, so the Inputs value includes
            ' this flag.
            Return Registri(NReg.INPUTS_OUTPUT_FAIL).Bit(7)
        End Get
    End Property
    Public ReadOnly Property Outputs() As UInt16
        Get
            Return Registri(NReg.OUTPUTS).ValoreUnsigned
        End Get
    End Property
    Public ReadOnly Property Inputs() As UInt16
        Get
            Return Registri(NReg.INPUTS_OUTPUT_FAIL).ValoreUnsigned
        End Get
    End Property
    Property Counter(ByVal index As Integer) As UInt32
        Get
            Dim COUNTER_OFFSET As Integer = NReg.COUNTER1_M
            ' Counters are _M/_L pairs starting at COUNTER1_M (12). The _L word at 13 + 2 * index
            ' goes first and the _M word at 12 + 2 * index second, so index 4 uses registers 21
            ' and 20 (counter 5). The setter writes LoShort to the _L register and HiShort to the
            ' _M register, matching the getter's order.
            Return Utils.Converter.Shorts_To_UInteger(Registri(COUNTER_OFFSET + 1 + (index * 2)).Valore, Registri(COUNTER_OFFSET + (index * 2)).Valore)
        End Get
        Set(value As UInt32)
            Dim COUNTER_OFFSET As Integer = NReg.COUNTER1_M
            Registri(COUNTER_OFFSET + 1 + (index * 2)).Valore = Utils.Converter.LoShort(value)
            Registri(COUNTER_OFFSET + (index * 2)).Valore = Utils.Converter.HiShort(value)
        End Set
    End Property
    ReadOnly Property Period(ByVal index As Integer) As Double
        Get
            Dim PERIOD_OFFSET As Integer = NReg.PERIOD1
            ' The raw value is in tenths, so 125 reads as 12.5. T_high and T_low use the same
            ' division, while Frequency returns the raw value; no index is range-checked.
            Return Registri(PERIOD_OFFSET + index).ValoreUnsigned / 10.0
        End Get
    End Property
    ReadOnly Property Frequency(ByVal index As Integer) As UInt16
        Get
            Dim FREQUENCY_OFFSET As Integer = NReg.FREQUENCY1
            Return Registri(FREQUENCY_OFFSET + index).ValoreUnsigned
        End Get
    End Property
    ReadOnly Property T_high(ByVal index As Integer) As Double
        Get
            Dim T_HIGH_OFFSET As Integer = NReg.T_HIGH1
            Return Registri(T_HIGH_OFFSET + index).ValoreUnsigned / 10.0
        End Get
    End Property
    ReadOnly Property T_low(ByVal index As Integer) As Double
        Get
            Dim T_LOW_OFFSET As Integer = NReg.T_LOW1
            Return Registri(T_LOW_OFFSET + index).ValoreUnsigned / 10.0
        End Get
    End Property
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.COMMAND ' Not feasible
        End Get
    End Property

#Region " Metodi "

    ''' <summary>
    ''' Saves and restores the ini section around the per-value reads, and skips a null ini.
    ''' </summary>
    Private Sub readFromIni(ByVal ini As Configurazione.INI)
        If (ini IsNot Nothing) Then
            With ini
                Dim saveSezione As String = .Sezione
                ' Leggo ogni valore da ini
                .Sezione = saveSezione
            End With
        End If
    End Sub

    Private Sub writeToIni(ByVal ini As Configurazione.INI)
        If (ini IsNot Nothing) Then
            With ini
                Dim saveSezione As String = .Sezione
                ' Scrivo ogni valore da ini
                .Sezione = saveSezione
            End With
        End If
    End Sub


    ''' <summary>
    ''' The base load runs first, then this module's section is selected again before readFromIni.
    ''' ini is dereferenced here without a null check, so it must be set.
    ''' </summary>
    Public Overrides Sub Carica(ini As Configurazione.INI, sezione As String)
        MyBase.Carica(ini, sezione)
        ini.Sezione = sezione
        ' Prendo i valori dal file ini
        readFromIni(ini)
    End Sub

    ''' <summary>
    ''' Same order for saving: the base save runs, the section is selected again, and then
    ''' writeToIni runs.
    ''' </summary>
    Public Overrides Sub Salva(ini As Configurazione.INI, sezione As String)
        MyBase.Salva(ini, sezione)
        ini.Sezione = sezione
        writeToIni(ini)
    End Sub

#End Region
End Class
End Namespace
