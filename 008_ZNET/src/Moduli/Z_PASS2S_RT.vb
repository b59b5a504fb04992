' Maps the Registri collection of a module with 6 digital inputs, 6 digital outputs, 4 analog
' inputs and a block of GPS registers to typed, range-checked properties, following the layout
' fixed by NReg. It also holds configuration settings (digital I/O modes, security level, analog
' input modes). Carica and Salva first run the base load or save, then select the module's INI
' section and read or write those settings. DigioConfTxt renders the settings as text rows through
' StratonProperties.FormatRow. As in other modules, GetProfileType and GetProfileIndex map an NReg
' member name string to a type code and a position within its group.
Option Strict On
Option Explicit On
Imports Landador.Configurazione

Namespace Moduli
Public Class Z_PASS2S_RT
    Inherits Modulo

    ''' <summary>
    ''' One flag per digital I/O channel: the constructor fills DIG_IO_NUMBER (12) entries with
    ''' False.
    ''' </summary>
    Private mToWrite As New List(Of Boolean)
    Private mSettingInputOutput1 As Integer = 0 ' registro
    Private mSettingInputOutput2 As Integer = 0 ' registro
    Private mSettingInputOutput3 As Integer = 0 ' registro
    Private mSettingInputOutput4 As Integer = 0 ' registro
    Private mSettingInputOutput5 As Integer = 0 ' registro
    Private mSettingInputOutput6 As Integer = 0 ' registro
    ''' <summary>
    ''' The fields for modes 7 and 8 have no property and are not read from or written to the INI,
    ''' so DigioConfTxt always shows their initial value of 99.
    ''' </summary>
    Private mSettingInputOutput7 As Integer = 99 ' registro
    Private mSettingInputOutput8 As Integer = 99 ' registro
    ''' <summary>
    ''' Security level, kept in 1..4 when set through the SettingSicurezza property.
    ''' </summary>
    Private mSettingSicurezza As Integer = 1 ' valore Z4HMI di default
    Private mSettingAnaIn1 As Integer = 0 ' registro
    Private mSettingAnaIn2 As Integer = 0 ' registro
    Public Sub New()
        For i As Integer = 0 To DIG_IO_NUMBER - 1
            mToWrite.Add(False)
        Next
    End Sub
#Enable Warning IDE0060 ' Remove unused parameter
    ''' <summary>
    ''' DI_NUMBER + DO_NUMBER, the number of registers before the first analog input.
    ''' </summary>
    Public Const DIG_IO_NUMBER As Integer = 12
    Public Const DI_NUMBER As Integer = 6
    Public Const DO_NUMBER As Integer = 6
    Public Const AI_NUMBER As Integer = 4


#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Register map: DI 0..5, DO 6..11, AI 12..15 and GPS 16..27, all numbered implicitly from
    ''' DI_01 = 0.
    ''' </summary>
    Public Enum NReg
        DI_01 = 0
        DI_02
        DI_03
        DI_04
        DI_05
        DI_06

        DO_01
        DO_02
        DO_03
        DO_04
        DO_05
        DO_06

        AI_V1
        AI_V2
        AI_I1
        AI_I2

        ''' <summary>
        ''' GPS_UTC is register 16 and GPS_ERROR register 27; they have no typed property here.
        ''' </summary>
        GPS_UTC
        GPS_LAT
        GPS_LONG
        GPS_HDOP
        GPS_ALT
        GPS_FIX
        GPS_COG
        GPS_SPKM
        GPS_SPKN
        GPS_DATE
        GPS_NSAT
        GPS_ERROR
    End Enum
#Enable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' INI key names shared by readFromIni and writeToIni, so a key saved under one name is read
    ''' back under the same name.
    ''' </summary>
    Const chSettingInputOutput1 As String = "SettingInputOutput1"
    Const chSettingInputOutput2 As String = "SettingInputOutput2"
    Const chSettingInputOutput3 As String = "SettingInputOutput3"
    Const chSettingInputOutput4 As String = "SettingInputOutput4"
    Const chSettingInputOutput5 As String = "SettingInputOutput5"
    Const chSettingInputOutput6 As String = "SettingInputOutput6"
    Const chSettingInputOutput7 As String = "SettingInputOutput7"
    Const chSettingInputOutput8 As String = "SettingInputOutput8"
    Const chSettingAnaIn1 As String = "SettingAnaIn1"
    Const chSettingAnaIn2 As String = "SettingAnaIn2"
    Const chSettingSicurezza As String = "SettingSicurezza"

    Property SettingInputOutput1() As Integer
        Get
            Return mSettingInputOutput1
        End Get
        Set(ByVal value As Integer)
            mSettingInputOutput1 = value
        End Set
    End Property

    Property SettingInputOutput2() As Integer
        Get
            Return mSettingInputOutput2
        End Get
        Set(ByVal value As Integer)
            mSettingInputOutput2 = value
        End Set
    End Property

    Property SettingInputOutput3() As Integer
        Get
            Return mSettingInputOutput3
        End Get
        Set(ByVal value As Integer)
            mSettingInputOutput3 = value
        End Set
    End Property

    Property SettingInputOutput4() As Integer
        Get
            Return mSettingInputOutput4
        End Get
        Set(ByVal value As Integer)
            mSettingInputOutput4 = value
        End Set
    End Property
    Property SettingInputOutput5() As Integer
        Get
            Return mSettingInputOutput5
        End Get
        Set(ByVal value As Integer)
            mSettingInputOutput5 = value
        End Set
    End Property
    Property SettingInputOutput6() As Integer
        Get
            Return mSettingInputOutput6
        End Get
        Set(ByVal value As Integer)
            mSettingInputOutput6 = value
        End Set
    End Property
    Property SettingSicurezza() As Integer
        Get
            Return mSettingSicurezza
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are replaced rather than clamped: both 0 and 5 become 1.
            If value < 1 OrElse value > 4 Then value = 1
            mSettingSicurezza = value
        End Set
    End Property

    Property SettingAnaIn1() As Integer
        Get
            Return mSettingAnaIn1
        End Get
        Set(ByVal value As Integer)
            mSettingAnaIn1 = value
        End Set
    End Property

    Property SettingAnaIn2() As Integer
        Get
            Return mSettingAnaIn2
        End Get
        Set(ByVal value As Integer)
            mSettingAnaIn2 = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read from the current fields; nothing is cached.
    ''' </summary>
    ReadOnly Property DigioConfTxt() As String
        Get
            Return getDigioConfTxt()
        End Get
    End Property
    Private Function getDigioConfTxt() As String
        Dim res As String = String.Empty

        ' The first row is always a revision value of "0".
        res &= StratonProperties.FormatRow("0", "#00 - Revision")

        res &= StratonProperties.FormatRow(mSettingInputOutput1.ToString, "#01 - DIGIO1 Mode")
        res &= StratonProperties.FormatRow(mSettingInputOutput2.ToString, "#02 - DIGIO2 Mode")
        res &= StratonProperties.FormatRow(mSettingInputOutput3.ToString, "#03 - DIGIO3 Mode")
        res &= StratonProperties.FormatRow(mSettingInputOutput4.ToString, "#04 - DIGIO4 Mode")
        res &= StratonProperties.FormatRow(mSettingInputOutput5.ToString, "#05 - DIGIO5 Mode")
        res &= StratonProperties.FormatRow(mSettingInputOutput6.ToString, "#06 - DIGIO6 Mode")

        res &= StratonProperties.FormatRow(mSettingInputOutput7.ToString, "#07 - DIGIO7 Mode")
        res &= StratonProperties.FormatRow(mSettingInputOutput8.ToString, "#08 - DIGIO8 Mode")

        res &= StratonProperties.FormatRow(mSettingSicurezza.ToString, "#09 - Security Level [1..4]")

        ' The analog mode labels list 0 as voltage and 1 as current; the setters accept any
        ' integer.
        res &= StratonProperties.FormatRow(mSettingAnaIn1.ToString, "#010 - ANAIN10 Mode (0:Voltage, 1:Current)")
        res &= StratonProperties.FormatRow(mSettingAnaIn2.ToString, "#011 - ANAIN11 Mode (0:Voltage, 1:Current)")

        Return res
    End Function

    ''' <summary>
    ''' Fixed register number 10, which in this map is NReg.AI_V1.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return 10
        End Get
    End Property
    ''' <summary>
    ''' The setter is empty, so assignments are dropped and the getter always returns the inherited
    ''' Indirizzo.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Indirizzo
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
#Enable Warning IDE0060 ' Remove unused parameter
    ''' <summary>
    ''' Fixed at 9600; any value assigned is discarded.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
        Get
            Return 9600
        End Get
        Set(value As Integer)

        End Set
    End Property
    ''' <summary>
    ''' Kept out of XML serialization.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property ToWrite() As List(Of Boolean)
        Get
            Return mToWrite
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return " " & NomeTipo
    End Function


    ''' <summary>
    ''' Accepts the combined digital range 0..11 (6 DI plus 6 DO).
    ''' </summary>
    Private Sub checkDIDO(ByVal i As Integer)
        If i < 0 OrElse i > DI_NUMBER + DO_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub

    'Analogici
    Private Sub checkAI(ByVal i As Integer)
        If i < 0 OrElse i > AI_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub
    ''' <summary>
    ''' Default property, so m(i) reads analog channel i at register 12 + i, e.g. m(2) is register
    ''' 14 = NReg.AI_I1.
    ''' </summary>
    Default Public Property AI(ByVal i As Integer) As Short
        Get
            checkAI(i)
            Return Registri(DIG_IO_NUMBER + i).Valore
        End Get
        Set(ByVal value As Short)
            checkAI(i)
            Registri(DIG_IO_NUMBER + i).Valore = value
        End Set
    End Property

    Private Sub checkDI(ByVal i As Integer)
        If i < 0 OrElse i > DI_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub
    Private Sub checkDO(ByVal i As Integer)
        If i < 0 OrElse i > DO_NUMBER - 1 Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub

    ' DI:digital input (read only)
    Public ReadOnly Property DI(ByVal i As Integer) As Boolean
        Get
            checkDI(i)
            ' Digital inputs start at register 0, so DI(i) reads register i.
            Return Registri(0 + i)(0)
        End Get
    End Property
    ' DO:digital output (read/write)
    Public Property [DO](ByVal i As Integer) As Boolean
        Get
            checkDO(i)
            ' Outputs follow the inputs, so DO(0) is register 6 = NReg.DO_01 and DO(5) is register
            ' 11.
            Return Registri(DI_NUMBER + i)(0)
        End Get
        Set(ByVal value As Boolean)
            checkDO(i)
            If value Then
                Registri(DI_NUMBER + i).Valore = 1
            Else
                Registri(DI_NUMBER + i).Valore = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Does nothing on a null INI. Keys missing from the file get defaults, and for modes 2, 4 and
    ''' 6 that default is 10, not the 0 the fields start with.
    ''' </summary>
    Private Sub readFromIni(ByVal ini As INI)
        If ini Is Nothing Then Exit Sub
        With ini
            ' Saves the current section so it can be set back at the end.
            Dim t As String = .Sezione

            mSettingInputOutput1 = ini.LeggiChiave(chSettingInputOutput1, 0)
            mSettingInputOutput2 = ini.LeggiChiave(chSettingInputOutput2, 10)
            mSettingInputOutput3 = ini.LeggiChiave(chSettingInputOutput3, 0)
            mSettingInputOutput4 = ini.LeggiChiave(chSettingInputOutput4, 10)
            mSettingInputOutput5 = ini.LeggiChiave(chSettingInputOutput5, 0)
            mSettingInputOutput6 = ini.LeggiChiave(chSettingInputOutput6, 10)

            ' Assigned directly to the field, so the 1..4 rule in the SettingSicurezza setter does
            ' not apply to values read from the file.
            mSettingSicurezza = ini.LeggiChiave(chSettingSicurezza, 1)

            mSettingAnaIn1 = ini.LeggiChiave(chSettingAnaIn1, 0)
            mSettingAnaIn2 = ini.LeggiChiave(chSettingAnaIn2, 0)

            .Sezione = t
        End With
    End Sub
    ''' <summary>
    ''' Does nothing on a null INI; writes the same keys that readFromIni reads, leaving out modes 7
    ''' and 8.
    ''' </summary>
    Private Sub writeToIni(ByVal ini As INI)
        If ini Is Nothing Then Exit Sub
        With ini
            Dim t As String = .Sezione

            ini.ScriviChiave(chSettingInputOutput1, mSettingInputOutput1)
            ini.ScriviChiave(chSettingInputOutput2, mSettingInputOutput2)
            ini.ScriviChiave(chSettingInputOutput3, mSettingInputOutput3)
            ini.ScriviChiave(chSettingInputOutput4, mSettingInputOutput4)
            ini.ScriviChiave(chSettingInputOutput5, mSettingInputOutput5)
            ini.ScriviChiave(chSettingInputOutput6, mSettingInputOutput6)

            ini.ScriviChiave(chSettingSicurezza, mSettingSicurezza)

            ini.ScriviChiave(chSettingAnaIn1, mSettingAnaIn1)
            ini.ScriviChiave(chSettingAnaIn2, mSettingAnaIn2)

            .Sezione = t
        End With
    End Sub

    ''' <summary>
    ''' The base load runs first and may leave another section selected, so the section is set again
    ''' before the module-specific keys are read.
    ''' </summary>
    Public Overrides Sub Carica(ini As INI, sezione As String)
        MyBase.Carica(ini, sezione)

        ini.Sezione = sezione

        readFromIni(ini)
    End Sub
    ''' <summary>
    ''' Same order as Carica: base save first, then this module's section is selected again before
    ''' its own keys are written.
    ''' </summary>
    Public Overrides Sub Salva(ini As Landador.Configurazione.INI, sezione As String)
        MyBase.Salva(ini, sezione)

        ini.Sezione = sezione

        writeToIni(ini)
    End Sub

    ''' <summary>
    ''' Maps an NReg member name to a type code; the DI names return 0, which is also what unknown
    ''' names get.
    ''' </summary>
    Public Shared Function GetProfileType(ByVal ID As String) As Integer
        Select Case ID
            Case NReg.DI_01.ToString, NReg.DI_02.ToString, NReg.DI_03.ToString, NReg.DI_04.ToString, NReg.DI_05.ToString, NReg.DI_06.ToString
                Return 0 ' booleano digitale
            Case NReg.DO_01.ToString, NReg.DO_02.ToString, NReg.DO_03.ToString, NReg.DO_04.ToString, NReg.DO_05.ToString, NReg.DO_06.ToString
                Return 1 ' booleani

            Case NReg.AI_V1.ToString, NReg.AI_V2.ToString
                Return 3 ' Vcc
            Case NReg.AI_I1.ToString, NReg.AI_I2.ToString
                Return 4 ' mA
            ' GPS names are matched as literal strings, and their codes overlap the I/O ones, e.g.
            ' "GPS_HDOP" and "AI_V1" both give 3; GPS_UTC is not listed and falls through to 0.
            Case "GPS_LAT"
                Return 1
            Case "GPS_LONG"
                Return 2
            Case "GPS_HDOP"
                Return 3
            Case "GPS_ALT"
                Return 4
            Case "GPS_FIX"
                Return 5
            Case "GPS_COG"
                Return 6
            Case "GPS_SPKM"
                Return 7
            Case "GPS_SPKN"
                Return 8
            Case "GPS_DATE"
                Return 9
            Case "GPS_NSAT"
                Return 10
            Case "GPS_ERROR"
                Return 11

        End Select
        ' tutto il resto
        Return 0
    End Function

    ''' <summary>
    ''' Channel position within its group: DI_n and DO_n give n-1, AI_V1 and AI_I1 give 0, AI_V2 and
    ''' AI_I2 give 1.
    ''' </summary>
    Public Shared Function GetProfileIndex(ByVal ID As String) As Integer
        Select Case ID
            Case NReg.DO_01.ToString, NReg.DI_01.ToString, NReg.AI_V1.ToString, NReg.AI_I1.ToString
                Return 0
            Case NReg.DO_02.ToString, NReg.DI_02.ToString, NReg.AI_V2.ToString, NReg.AI_I2.ToString
                Return 1
            Case NReg.DO_03.ToString, NReg.DI_03.ToString
                Return 2
            Case NReg.DO_04.ToString, NReg.DI_04.ToString
                Return 3
            Case NReg.DO_05.ToString, NReg.DI_05.ToString
                Return 4
            Case NReg.DO_06.ToString, NReg.DI_06.ToString
                Return 5
        End Select
        ' GPS names and any unknown string return 0, the same as the first channel.
        Return 0
    End Function

End Class
End Namespace
