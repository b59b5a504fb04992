' Maps a device with four digital inputs, two analog inputs and two digital outputs onto the
' register list it inherits from Modulo. Each property reads or writes one register, picked by its
' NReg position, and converts between the raw word and a typed value. Some settings share a
' register: the two addresses use the two bytes of ADDR, and parity and stop bits use the two
' bytes of PARITY1 and PARITY2, so those setters leave the other byte or bits as they were. The
' 32-bit totals and counters are built from register pairs. Carica and Salva run the base load or
' save first and then select this module's ini section.
Imports System.Xml.Serialization
Imports Landador
Imports System.ComponentModel
Namespace Moduli
''' <summary>
''' Dispositivo digitale 4 segnali digitali, 2 analogici, 2 uscite digitali.
''' </summary>
Public Class Z4DI2AI2DO_1
    Inherits Modulo

    ''' <summary>
    ''' Fills ValToWrite with False entries. The loop runs from 0 to NUM_INPUT * 2 inclusive, so
    ''' with NUM_INPUT = 4 it adds nine entries.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To NUM_INPUT * 2
            mValToWrite.Add(False)
        Next
    End Sub
    ' Comando riconnessione (rimasto uguale anche sull I/O mod)
    Public Const CMD_RESET_1001 As UShort = &H1 '这是对于1001版本
    ''' <summary>
    ''' Has the same value as CMD_RESET_1003, so comparing a command against these constants cannot
    ''' tell those two apart.
    ''' </summary>
    Public Const CMD_RESET_1002 As UShort = &H0 ' 1002版本号直接为0
    Public Const CMD_RESET_1003 As UShort = &H0

    ''' <summary>
    ''' Each member's position is its index in Registri, from MACHINE_ID = 0 to COMMAND3 = 58, so
    ''' inserting or reordering members shifts every later register. The indexed properties also
    ''' rely on FILTER_DIN1 to FILTER_DIN4 being consecutive, and on each _M/_L pair sitting side by
    ''' side with the pairs in order.
    ''' </summary>
    Public Enum NReg
        MACHINE_ID = 0
        FIRMWARE_VERSION
        STATUS
        AIN1
        AIN1ENG
        AIN2
        AIN2ENG
        OUTPUTS
        INPUTS
        TOT1_M
        TOT1_L
        TOT2_M
        TOT2_L
        TOT3_M
        TOT3_L
        TOT4_M
        TOT4_L
        CNT1_M
        CNT1_L
        CNT2_M
        CNT2_L
        CNT3_M
        CNT3_L
        CNT4_M
        CNT4_L
        AIN1ADC
        AIN2ADC
        AIN_INPUT_SPEED
        FILTER_AIN1
        TYPE_AIN1
        SCALE_START_AIN1
        SCALE_STOP_AIN1
        ENG_SCALE_START_AIN1
        ENG_SCALE_STOP_AIN1
        FILTER_AIN2
        TYPE_AIN2
        SCALE_START_AIN2
        SCALE_STOP_AIN2
        ENG_SCALE_START_AIN2
        ENG_SCALE_STOP_AIN2
        FILTER_DIN1
        FILTER_DIN2
        FILTER_DIN3
        FILTER_DIN4
        TYPE_DIN
        DOUT_FAIL_MODE
        DOUT_FAIL_TIMEOUT
        DOUT1_FAIL_VALUE
        DOUT2_FAIL_VALUE
        BAUDR1
        PARITY1
        TIMEOUT1
        BAUDR2
        PARITY2
        TIMEOUT2
        ADDR
        COMMAND1
        COMMAND2
        COMMAND3
    End Enum
    ' Il numero di segnali digitali in ingresso
    Public Const NUM_INPUT As Integer = 4
    ''' <summary>
    ''' Backing list for ValToWrite, created with the object and filled by the constructor. The
    ''' property hands out this same list, so callers change its entries in place; the XmlIgnore
    ''' attribute keeps it out of XML serialization.
    ''' </summary>
    Private mValToWrite As New List(Of Boolean)
    <XmlIgnore()> _
    Public ReadOnly Property ValToWrite As List(Of Boolean)
        Get
            Return mValToWrite
        End Get
    End Property

    ''' <summary>
    ''' The primary address is the high byte of ADDR (index 55) and IndirizzoReg2 is its low byte,
    ''' so each setter changes only its own half of the register.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.ADDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR).HiByte = value
        End Set
    End Property
    Public Property IndirizzoReg2() As Integer
        Get
            Return Registri(NReg.ADDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR).LoByte = value
        End Set
    End Property
    ''' <summary>
    ''' Parity is the low two bits of PARITY1's high byte, and the bits above are kept on write.
    ''' With a high byte of 13, the getter returns 13 Mod 4 = 1; setting 2 computes stop1 = 13 \ 4 =
    ''' 3 and stores 2 + 3 * 4 = 14. Nothing masks the new value, so it must be 0 to 3 or it spills
    ''' into the kept bits.
    ''' </summary>
    Public Property Parity() As Integer
        Get
            Return Registri(NReg.PARITY1).HiByte Mod 4
        End Get
        Set(ByVal value As Integer)
            Dim stop1 As Integer = Registri(NReg.PARITY1).HiByte \ 4
            Registri(NReg.PARITY1).HiByte = value + stop1 * 4
        End Set
    End Property
    ''' <summary>
    ''' Same layout and the same 0 to 3 rule as Parity, applied to the high byte of PARITY2.
    ''' </summary>
    Public Property Parity2() As Integer
        Get
            Return Registri(NReg.PARITY2).HiByte Mod 4
        End Get
        Set(ByVal value As Integer)
            Dim stop1 As Integer = Registri(NReg.PARITY2).HiByte \ 4
            Registri(NReg.PARITY2).HiByte = value + stop1 * 4
        End Set
    End Property
    ''' <summary>
    ''' The register holds the baud rate divided by ten, so the rate fits a 16-bit word: 115200 is
    ''' stored as 11520 and reads back as 115200. A rate that is not a multiple of ten loses its
    ''' last digit: 9605 is stored as 960 and reads back as 9600.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.BAUDR1).ValoreUnsigned * 10
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR1).ValoreUnsigned = value \ 10
        End Set
    End Property
    ''' <summary>
    ''' Same divide-by-ten encoding as BaudRate, applied to the BAUDR2 register.
    ''' </summary>
    Public Property BaudRate2() As Integer
        Get
            Return Registri(NReg.BAUDR2).ValoreUnsigned * 10
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR2).ValoreUnsigned = value \ 10
        End Set
    End Property
    ''' <summary>
    ''' The getter reads only bit 0 of PARITY1's low byte, but the setter writes the whole low byte
    ''' as 0 or 1. Any other bits in that byte are therefore cleared, and any non-zero value counts
    ''' as 1.
    ''' </summary>
    Public Property StopBits1() As Integer
        Get
            Return Registri(NReg.PARITY1).LoByte And &H1
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.PARITY1).LoByte = 0
            Else
                Registri(NReg.PARITY1).LoByte = 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rule as StopBits1, applied to the low byte of PARITY2.
    ''' </summary>
    Public Property StopBits2() As Integer
        Get
            Return Registri(NReg.PARITY2).LoByte And &H1
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.PARITY2).LoByte = 0
            Else
                Registri(NReg.PARITY2).LoByte = 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' Status flags are single bits of the STATUS register: bit 0 for this property, then bits 1 to
    ''' 4 for the analog underflow and overflow properties below.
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
    Public Property AinInputSpeed() As UInt16
        Get
            Return Registri(NReg.AIN_INPUT_SPEED).ValoreUnsigned
        End Get
        Set(ByVal value As UInt16)
            Registri(NReg.AIN_INPUT_SPEED).ValoreUnsigned = value
        End Set
    End Property
    ''' <summary>
    ''' Valore filtro ingressi analogici (da 0 a 255)
    ''' </summary>
    Public Property FilterAin1() As UInt16
        Get
            Return Registri(NReg.FILTER_AIN1).ValoreUnsigned
        End Get
        Set(ByVal value As UInt16)
            Registri(NReg.FILTER_AIN1).ValoreUnsigned = value
        End Set
    End Property
    Public Property FilterAin2() As UInt16
        Get
            Return Registri(NReg.FILTER_AIN2).ValoreUnsigned
        End Get
        Set(ByVal value As UInt16)
            Registri(NReg.FILTER_AIN2).ValoreUnsigned = value
        End Set
    End Property
    ''' <summary>
    ''' Tipo da segnale da converitre in segnale fisico (0=Voltage, 1=Current)
    ''' </summary>
    Public Property TypeAin1() As Integer
        Get
            ' Any non-zero register value reads as 1, and the setter stores only 0 or 1. A
            ' register holding 3, for example, reads as 1, and the same normalization applies to
            ' TypeAin2 and TypeDin.
            If Registri(NReg.TYPE_AIN1).ValoreUnsigned = 0 Then
                Return 0
            Else
                Return 1
            End If
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.TYPE_AIN1).ValoreUnsigned = 0
            Else
                Registri(NReg.TYPE_AIN1).ValoreUnsigned = 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' Tipo da segnale da converitre in segnale fisico (0=Voltage, 1=Current)
    ''' </summary>
    Public Property TypeAin2() As Integer
        Get
            If Registri(NReg.TYPE_AIN2).ValoreUnsigned = 0 Then
                Return 0
            Else
                Return 1
            End If
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.TYPE_AIN2).ValoreUnsigned = 0
            Else
                Registri(NReg.TYPE_AIN2).ValoreUnsigned = 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' Scale limits are signed 16-bit values taken straight from Valore, with no scaling or range
    ''' check. The ScaleStop and EngScale properties below follow the same pattern for their own
    ''' registers.
    ''' </summary>
    Public Property ScaleStartAin1() As Short
        Get
            Return Registri(NReg.SCALE_START_AIN1).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.SCALE_START_AIN1).Valore = value
        End Set
    End Property
    Public Property ScaleStartAin2() As Short
        Get
            Return Registri(NReg.SCALE_START_AIN2).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.SCALE_START_AIN2).Valore = value
        End Set
    End Property
    Public Property ScaleStopAin1() As Short
        Get
            Return Registri(NReg.SCALE_STOP_AIN1).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.SCALE_STOP_AIN1).Valore = value
        End Set
    End Property
    Public Property ScaleStopAin2() As Short
        Get
            Return Registri(NReg.SCALE_STOP_AIN2).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.SCALE_STOP_AIN2).Valore = value
        End Set
    End Property
    Public Property EngScaleStartAin1() As Short
        Get
            Return Registri(NReg.ENG_SCALE_START_AIN1).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.ENG_SCALE_START_AIN1).Valore = value
        End Set
    End Property
    Public Property EngScaleStartAin2() As Short
        Get
            Return Registri(NReg.ENG_SCALE_START_AIN2).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.ENG_SCALE_START_AIN2).Valore = value
        End Set
    End Property
    Public Property EngScaleStopAin1() As Short
        Get
            Return Registri(NReg.ENG_SCALE_STOP_AIN1).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.ENG_SCALE_STOP_AIN1).Valore = value
        End Set
    End Property
    Public Property EngScaleStopAin2() As Short
        Get
            Return Registri(NReg.ENG_SCALE_STOP_AIN2).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.ENG_SCALE_STOP_AIN2).Valore = value
        End Set
    End Property
    ''' <summary>
    ''' Default indexed property: module(i) addresses FILTER_DIN1 + i, so i = 0 to 3 reaches
    ''' registers 40 to 43. The index is not checked, so 4 would land on TYPE_DIN.
    ''' </summary>
    Default Public Property FilterDin(ByVal index As Integer) As UInt16
        Get
            Return Registri(NReg.FILTER_DIN1 + index).ValoreUnsigned
        End Get
        Set(ByVal value As UInt16)
            Registri(NReg.FILTER_DIN1 + index).ValoreUnsigned = value
        End Set
    End Property
    ''' <summary>
    ''' Tipo da segnale da converitre in segnale fisico (0=Voltage, 1=Current)
    ''' </summary>
    Public Property TypeDin() As Integer
        Get
            If Registri(NReg.TYPE_DIN).ValoreUnsigned = 0 Then
                Return 0
            Else
                Return 1
            End If
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.TYPE_DIN).ValoreUnsigned = 0
            Else
                Registri(NReg.TYPE_DIN).ValoreUnsigned = 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' DoutFailMode, DoutFailValue1 and DoutFailValue2 all store only 0 or 1, and they read any
    ''' non-zero register value as 1.
    ''' </summary>
    Public Property DoutFailMode() As Integer
        Get
            If Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 0 Then
                Return 0
            Else
                Return 1
            End If
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 0
            Else
                Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 1
            End If
        End Set
    End Property
    Public Property DoutFailTimeout() As UInt16
        Get
            Return Registri(NReg.DOUT_FAIL_TIMEOUT).ValoreUnsigned
        End Get
        Set(ByVal value As UInt16)
            Registri(NReg.DOUT_FAIL_TIMEOUT).ValoreUnsigned = value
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
        Set(ByVal value As Integer)
            If value = 0 Then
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
        Set(ByVal value As Integer)
            If value = 0 Then
                Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 0
            Else
                Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' Live readings are read-only and are returned exactly as held in AIN1, AIN2, AIN1ENG and
    ''' AIN2ENG, as signed values.
    ''' </summary>
    Public ReadOnly Property Ain1() As Short
        Get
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
    ''' Outputs and Inputs return the whole 16-bit register, so the caller has to pick out
    ''' individual channels with bit masks.
    ''' </summary>
    Public ReadOnly Property Outputs() As UInt16
        Get
            Return Registri(NReg.OUTPUTS).ValoreUnsigned
        End Get
    End Property
    Public ReadOnly Property Inputs() As UInt16
        Get
            Return Registri(NReg.INPUTS).ValoreUnsigned
        End Get
    End Property
    ''' <summary>
    ''' Joins a 32-bit total from a register pair. Index 0 passes TOT1_L (10) first and TOT1_M (9)
    ''' second, and each step of index moves two registers, so index 3 uses TOT4_L (16) and TOT4_M
    ''' (15). The setter splits the value back, with LoShort going to the _L register and HiShort to
    ''' the _M one. The index must be 0 to 3 and is not checked.
    ''' </summary>
    Public Property Total(ByVal index As Integer) As UInt32
        Get
            Return Utils.Converter.Shorts_To_UInteger(Registri(NReg.TOT1_L + index * 2).Valore, Registri(NReg.TOT1_M + index * 2).Valore)
        End Get
        Set(value As UInt32)
            Registri(NReg.TOT1_L + index * 2).Valore = Utils.Converter.LoShort(value)
            Registri(NReg.TOT1_M + index * 2).Valore = Utils.Converter.HiShort(value)
        End Set
    End Property
    ''' <summary>
    ''' Same pair layout as Total, starting at CNT1_M (17) and CNT1_L (18). Index 2 therefore uses
    ''' registers 21 and 22.
    ''' </summary>
    Public Property Counter(ByVal index As Integer) As UInt32
        Get
            Return Utils.Converter.Shorts_To_UInteger(Registri(NReg.CNT1_L + index * 2).Valore, Registri(NReg.CNT1_M + index * 2).Valore)
        End Get
        Set(value As UInt32)
            Registri(NReg.CNT1_L + index * 2).Valore = Utils.Converter.LoShort(value)
            Registri(NReg.CNT1_M + index * 2).Valore = Utils.Converter.HiShort(value)
        End Set
    End Property
    ''' <summary>
    ''' Returns the NReg position of TYPE_DIN, which is 44, as this module's answer to the Modulo
    ''' override.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.TYPE_DIN
        End Get
    End Property
#Region " Metodi "

    ''' <summary>
    ''' Keeps the ini section that was selected on entry and puts it back before leaving, so reads
    ''' placed between the two statements cannot change the section the caller sees. A null ini is
    ''' skipped.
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

    ''' <summary>
    ''' Mirrors readFromIni for saving, with the same section save and restore and the same null
    ''' check.
    ''' </summary>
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
    ''' The base class loads its own settings first. The section is then selected again, so
    ''' readFromIni starts in this module's section whatever the base call left selected. This line
    ''' dereferences ini directly, so ini must not be Nothing here.
    ''' </summary>
    Public Overrides Sub Carica(ini As Configurazione.INI, sezione As String)
        MyBase.Carica(ini, sezione)
        ini.Sezione = sezione
        ' Prendo i valori dal file ini
        readFromIni(ini)
    End Sub

    ''' <summary>
    ''' Same order as Carica: the base save runs first, the section is selected again, and then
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
