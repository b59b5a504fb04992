' Models a device module with six digital inputs, six digital outputs, four analog inputs and a
' block of GPS registers, on top of the inherited Modulo and its Registri collection. The channel
' accessors validate an index and then turn it into a register position: DI at 0..5, DO at 6..11
' and AI at 12..15. Configuration integers are loaded from and saved to an INI section through
' Carica and Salva, and DigioConfTxt renders them as a formatted text block. Address and baud rate
' are fixed. Shared helpers turn a register name into a profile type code and a channel index.
Imports System.Xml.Serialization
Imports Landador
Namespace Moduli

Public Class Z_TWS4_RT
    Inherits ZNET.Moduli.Modulo
    ''' <summary>
    ''' One flag per digital channel, DIG_IO_NUMBER entries once the constructor has run, handed out
    ''' by reference through ToWrite.
    ''' </summary>
    Private mToWrite As New List(Of Boolean)
    ''' <summary>
    ''' DI_NUMBER and DO_NUMBER split this total evenly, 12 \ 2 = 6 each, and the accessors place
    ''' the DI block before the DO block in Registri.
    ''' </summary>
    Public Const DIG_IO_NUMBER = 12
    Public Const DI_NUMBER = DIG_IO_NUMBER \ 2
    Public Const DO_NUMBER = DIG_IO_NUMBER \ 2
    Public Const AI_NUMBER = 4

#Region "Associazione Registri"
    'Modificati i registri e i tipi per compatibilità con DIDO e TWS4
    Enum NReg
        ''' <summary>
        ''' The accessors compute positions from the constants, not from this enum, so the two must
        ''' agree: DO_01 = 6 = DI_NUMBER and AI_V1 = 12 = DIG_IO_NUMBER.
        ''' </summary>
        DI_01 = 0     '0x01
        DI_02 = 1     '0x02
        DI_03 = 2     '0x03
        DI_04 = 3     '0x04
        DI_05 = 4     '0x05
        DI_06 = 5     '0x06
        DO_01 = 6     '0x07
        DO_02 = 7     '0x08
        DO_03 = 8     '0x09
        DO_04 = 9     '0x0A
        DO_05 = 10     '0x0B
        DO_06 = 11     '0x0C
        AI_V1 = 12   '0x0D
        AI_V2 = 13   '0x0E
        AI_I1 = 14   '0x0F
        AI_I2 = 15   '0x10

        ''' <summary>
        ''' GPS names appear elsewhere in this class only as string literals in GetProfileType, and
        ''' the codes returned there do not follow these values; for example GPS_LAT here is 17 but
        ''' maps to 1.
        ''' </summary>
        GPS_UTC = 16 '0x11
        GPS_LAT = 17 '0x12
        GPS_LONG = 18 '0x13
        GPS_HDOP = 19 '0x14
        GPS_ALT = 20  '0x15
        GPS_FIX = 21 '0x16
        GPS_COG = 22  '0x17
        GPS_SPKM = 23 '0x18
        GPS_SPKN = 24 '0x19
        GPS_DATE = 25 '0x1A
        GPS_NSAT = 26 '0x1B
        GPS_ERROR = 27 '0x1c
    End Enum

#End Region
#Region "Settings string"
    ''' <summary>
    ''' INI key names shared by readFromIni and writeToIni, so a saved section reloads under the
    ''' same keys.
    ''' </summary>
    Private Const chSettingInputOutput1 = "SettingInputOutput1"
    Private Const chSettingInputOutput2 = "SettingInputOutput2"
    Private Const chSettingInputOutput3 = "SettingInputOutput3"
    Private Const chSettingInputOutput4 = "SettingInputOutput4"
    Private Const chSettingInputOutput5 = "SettingInputOutput5"
    Private Const chSettingInputOutput6 = "SettingInputOutput6"
    Private Const chSettingInputOutput7 = "SettingInputOutput7"
    Private Const chSettingInputOutput8 = "SettingInputOutput8"
    Private Const chSettingAnaIn1 = "SettingAnaIn1"
    Private Const chSettingAnaIn2 = "SettingAnaIn2"
    Private Const chSettingSicurezza = "SettingSicurezza"
#End Region
#Region "Variabili di Configurazione"

    Private mSettingInputOutput1 As Integer = 0
    Private mSettingInputOutput2 As Integer = 0
    Private mSettingInputOutput3 As Integer = 0
    Private mSettingInputOutput4 As Integer = 0
    Private mSettingInputOutput5 As Integer = 0
    Private mSettingInputOutput6 As Integer = 0
    ''' <summary>
    ''' Rows #07 and #08 of DigioConfTxt print these two fields; within this class only these
    ''' initializers give them a value.
    ''' </summary>
    Private mSettingInputOutput7 As Integer = 99
    Private mSettingInputOutput8 As Integer = 99
    Private mSettingSicurezza As Integer = 1
    Private mSettingAnaIn1 As Integer = 0
    Private mSettingAnaIn2 As Integer = 0

#End Region

    ''' <summary>
    ''' Adds one False per digital channel, so ToWrite can be indexed 0..11 right after
    ''' construction.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To DIG_IO_NUMBER - 1
            mToWrite.Add(False)
        Next
    End Sub

#Region "Properties di Configurazione"

    Public Property SettingInputOutput1() As Integer
        Set(ByVal value As Integer)
            mSettingInputOutput1 = value
        End Set
        Get
            Return mSettingInputOutput1
        End Get
    End Property

    Public Property SettingInputOutput2() As Integer
        Set(ByVal value As Integer)
            mSettingInputOutput2 = value
        End Set
        Get
            Return mSettingInputOutput2
        End Get
    End Property

    Public Property SettingInputOutput3() As Integer
        Set(ByVal value As Integer)
            mSettingInputOutput3 = value
        End Set
        Get
            Return mSettingInputOutput3
        End Get
    End Property

    Public Property SettingInputOutput4() As Integer
        Set(ByVal value As Integer)
            mSettingInputOutput4 = value
        End Set
        Get
            Return mSettingInputOutput4
        End Get
    End Property

    Public Property SettingInputOutput5() As Integer
        Set(ByVal value As Integer)
            mSettingInputOutput5 = value
        End Set
        Get
            Return mSettingInputOutput5
        End Get
    End Property

    Public Property SettingInputOutput6() As Integer
        Set(ByVal value As Integer)
            mSettingInputOutput6 = value
        End Set
        Get
            Return mSettingInputOutput6
        End Get
    End Property

    Public Property SettingSicurezza() As Integer
        Set(ByVal value As Integer)
            ' Values outside 1..3 (for example 0, 4 or -1) are stored as 1 instead of raising an
            ' error.
            If (value < 1 OrElse value > 3) Then
                value = 1
            End If
            mSettingSicurezza = value
        End Set
        Get
            Return mSettingSicurezza
        End Get
    End Property

    Public Property SettingAnaIn1() As Integer
        Set(ByVal value As Integer)
            mSettingAnaIn1 = value
        End Set
        Get
            Return mSettingAnaIn1
        End Get
    End Property
    Public Property SettingAnaIn2() As Integer
        Set(ByVal value As Integer)
            mSettingAnaIn2 = value
        End Set
        Get
            Return mSettingAnaIn2
        End Get
    End Property

    Public ReadOnly Property DigioConfTxt As String
        Get
            Return getDigioConfTxt()

        End Get
    End Property
    ''' <summary>
    ''' Concatenates one FormatRow per setting in a fixed order, value first and label second. The
    ''' revision row is always "0", and the two analog rows follow the security level. Values are
    ''' printed exactly as stored, so a security level loaded from the INI file outside 1..3 appears
    ''' unchanged.
    ''' </summary>
    Private Function getDigioConfTxt() As String
        Dim s As String = String.Empty
        s +=
             StratonProperties.FormatRow("0", "#00 - Revision") +
             StratonProperties.FormatRow(mSettingInputOutput1.ToString, "#01 - DIGIO1 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput2.ToString, "#02 - DIGIO2 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput3.ToString, "#03 - DIGIO3 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput4.ToString, "#04 - DIGIO4 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput5.ToString, "#05 - DIGIO5 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput6.ToString, "#06 - DIGIO6 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput7.ToString, "#07 - DIGIO7 Mode") +
             StratonProperties.FormatRow(mSettingInputOutput8.ToString, "#08 - DIGIO8 Mode") +
             StratonProperties.FormatRow(mSettingSicurezza.ToString, "#09 - Security Level [1..3]") +
             StratonProperties.FormatRow(mSettingAnaIn1.ToString, "#010 - ANAIN10 Mode (0:Voltage, 1:Current)") +
             StratonProperties.FormatRow(mSettingAnaIn2.ToString, "#011 - ANAIN11 Mode (0:Voltage, 1:Current)")


        Return s
    End Function

#End Region

    ''' <summary>
    ''' Fixed at 10 for this module type, whatever the configuration.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return 10
        End Get
    End Property

    ''' <summary>
    ''' Reads through to the inherited Indirizzo, and the setter discards its value, leaving
    ''' Indirizzo unchanged.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Indirizzo
        End Get
        Set(ByVal Value As Integer)
            Exit Property   'L'indirizzo è assegnato dal Master
        End Set
    End Property
    Public Overrides Property BaudRate() As Integer
        Get
            Return 9600
        End Get
        Set(ByVal Value As Integer)
            Exit Property   'La velocià è fissa 9600 e non può essere modificata
        End Set
    End Property
    ''' <summary>
    ''' Returns the live list, not a copy, so a caller that sets a flag changes this module's state;
    ''' XmlIgnore keeps the list out of XML serialization.
    ''' </summary>
    <XmlIgnore()>
    Public ReadOnly Property ToWrite() As List(Of Boolean)
        Get
            Return mToWrite
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' Returns NomeTipo prefixed by a single space.
        Return " " & Me.NomeTipo
    End Function

#Region "Accesso I/O"

    Private Sub checkDIDO(ByVal i As Integer)
        If (i < 0 OrElse i > DIG_IO_NUMBER - 1) Then
            Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
        End If
    End Sub
    ''' <summary>
    ''' Accepts 0..AI_NUMBER - 1, that is 0..3, and throws the same localized channel-number message
    ''' as the other check methods.
    ''' </summary>
    Private Sub checkAI(ByVal i As Integer)
        If (i < 0 OrElse i > AI_NUMBER - 1) Then
            Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
        End If
    End Sub

    ''' <summary>
    ''' As the Default property, obj(i) addresses analog channel i. Analog inputs sit after all
    ''' digital registers: i = 2 gives Registri(12 + 2) = Registri(14), which NReg names AI_I1. The
    ''' setter stores the Short value with no scaling.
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

    ''' <summary>
    ''' Both DI and DO accept 0..5, since each gets half of DIG_IO_NUMBER.
    ''' </summary>
    Private Sub checkDI(ByVal i As Integer)
        If (i < 0 OrElse i > DI_NUMBER - 1) Then
            Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
        End If
    End Sub
    Private Sub checkDO(ByVal i As Integer)
        If (i < 0 OrElse i > DO_NUMBER - 1) Then
            Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
        End If
    End Sub

    ''' <summary>
    ''' Inputs occupy Registri(0..5), so i = 3 reads register 3 (DI_04). The result is element 0 of
    ''' that register, read through its default member and converted to Boolean.
    ''' </summary>
    Public ReadOnly Property DI(ByVal i As Integer) As Boolean
        Get
            checkDI(i)
            Return Registri(0 + i)(0)
        End Get
    End Property
    ''' <summary>
    ''' Outputs are offset by DI_NUMBER, so i = 0 maps to Registri(6), which is DO_01. The getter
    ''' reads element 0 of the register as DI does, while the setter replaces the whole Valore with
    ''' 1 or 0.
    ''' </summary>
    Public Property [DO](ByVal i As Integer) As Boolean
        Get
            checkDO(i)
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

#End Region

#Region "Ini"
    ''' <summary>
    ''' Fills the configuration fields from the section currently selected in ini, giving
    ''' LeggiChiave a fallback for each key, and does nothing when ini is Nothing. The fallbacks
    ''' alternate 0 for channels 1, 3 and 5 and 10 for channels 2, 4 and 6, unlike the field
    ''' initializers, which are all 0.
    ''' </summary>
    Private Sub readFromIni(ini As Configurazione.INI)
        If ini IsNot Nothing Then
            With ini
                ' The section in effect on entry is captured here and put back after the reads.
                Dim s As String = .Sezione
                mSettingInputOutput1 = ini.LeggiChiave(chSettingInputOutput1, 0)
                mSettingInputOutput2 = ini.LeggiChiave(chSettingInputOutput2, 10)
                mSettingInputOutput3 = ini.LeggiChiave(chSettingInputOutput3, 0)
                mSettingInputOutput4 = ini.LeggiChiave(chSettingInputOutput4, 10)
                mSettingInputOutput5 = ini.LeggiChiave(chSettingInputOutput5, 0)
                mSettingInputOutput6 = ini.LeggiChiave(chSettingInputOutput6, 10)
                ' Read straight into the field, so this value does not pass through the 1..3 check
                ' in SettingSicurezza.
                mSettingSicurezza = ini.LeggiChiave(chSettingSicurezza, 1)
                mSettingAnaIn1 = ini.LeggiChiave(chSettingAnaIn1, 0)
                mSettingAnaIn2 = ini.LeggiChiave(chSettingAnaIn2, 0)
                .Sezione = s
            End With

        End If
    End Sub
    ''' <summary>
    ''' Writes the same nine keys that readFromIni reads, using the current field values as stored,
    ''' and restores the entry section afterwards; a Nothing ini is skipped.
    ''' </summary>
    Private Sub writeToIni(ini As Configurazione.INI)
        If ini IsNot Nothing Then
            With ini
                Dim s As String = .Sezione
                ini.ScriviChiave(chSettingInputOutput1, mSettingInputOutput1)
                ini.ScriviChiave(chSettingInputOutput2, mSettingInputOutput2)
                ini.ScriviChiave(chSettingInputOutput3, mSettingInputOutput3)
                ini.ScriviChiave(chSettingInputOutput4, mSettingInputOutput4)
                ini.ScriviChiave(chSettingInputOutput5, mSettingInputOutput5)
                ini.ScriviChiave(chSettingInputOutput6, mSettingInputOutput6)
                ini.ScriviChiave(chSettingSicurezza, mSettingSicurezza)
                ini.ScriviChiave(chSettingAnaIn1, mSettingAnaIn1)
                ini.ScriviChiave(chSettingAnaIn2, mSettingAnaIn2)
                .Sezione = s
            End With
        End If
    End Sub
    ''' <summary>
    ''' Runs the base load first and only then selects sezione. This way the module's own keys come
    ''' from the requested section, whatever section the base call left selected.
    ''' </summary>
    Public Overrides Sub Carica(ini As Configurazione.INI, sezione As String)
        MyBase.Carica(ini, sezione)
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub
    ''' <summary>
    ''' Uses the same order as Carica: the base save runs first, then sezione is selected again
    ''' before this module's keys are written.
    ''' </summary>
    Public Overrides Sub Salva(ini As Configurazione.INI, sezione As String)
        MyBase.Salva(ini, sezione)
        ini.Sezione = sezione
        writeToIni(ini)
    End Sub

#End Region

#Region "Shared Functions"
    ''' <summary>
    ''' Classifies a register name, given as the enum member's text such as "DO_03", into a type
    ''' code: DI gives 0, DO gives 1, voltage inputs give 3 and current inputs give 4. GPS names get
    ''' 1..11 in their own sequence, overlapping those codes, so a code is meaningful only together
    ''' with the name's group. GPS_UTC and unknown names fall to Case Else and return 0, the same as
    ''' a DI.
    ''' </summary>
    Public Shared Function GetProfileType(ByVal ID As String) As Integer
        Select Case ID
            Case NReg.DI_01.ToString, NReg.DI_02.ToString,
                 NReg.DI_03.ToString, NReg.DI_04.ToString,
                 NReg.DI_05.ToString, NReg.DI_06.ToString
                Return 0
            Case (NReg.DO_01.ToString), NReg.DO_02.ToString,
                 NReg.DO_03.ToString, NReg.DO_04.ToString,
                 NReg.DO_05.ToString, NReg.DO_06.ToString
                Return 1
            Case (NReg.AI_V1.ToString), (NReg.AI_V2.ToString)
                Return 3
            Case (NReg.AI_I1.ToString), (NReg.AI_I2.ToString)
                Return 4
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
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Returns the zero-based channel number within a register's group, so "DO_04" and "DI_04" both
    ''' give 3 and "AI_I2" gives 1. GPS names and unknown strings return 0, which cannot be told
    ''' apart from the first channel of a group.
    ''' </summary>
    Public Shared Function GetProfileIndex(ByVal ID As String) As Integer
        Select Case ID
            Case NReg.DO_01.ToString, NReg.DI_01.ToString, NReg.AI_V1.ToString, NReg.AI_I1.ToString
                Return 0
            Case (NReg.DO_02.ToString), NReg.DI_02.ToString, NReg.AI_V2.ToString, NReg.AI_I2.ToString
                Return 1
            Case NReg.DO_03.ToString, NReg.DI_03.ToString
                Return 2
            Case NReg.DO_04.ToString, NReg.DI_04.ToString
                Return 3
            Case NReg.DO_05.ToString, NReg.DI_05.ToString
                Return 4
            Case NReg.DO_06.ToString, NReg.DI_06.ToString
                Return 5
            Case Else
                Return 0
        End Select
    End Function
#End Region


End Class
End Namespace    'Namespace ZNET.Moduli
