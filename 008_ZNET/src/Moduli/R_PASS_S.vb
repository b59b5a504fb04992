' Models one R_PASS_S module on top of Modulo. It keeps per-channel mode settings for four digital
' inputs, four digital outputs and two analog inputs, plus a security level. It stores them as INI
' keys and renders them as numbered configuration rows. Channel values live in the base class's
' Registri list, at fixed offsets that match NReg: digital inputs 0–3, digital outputs 4–7, analog
' 8–11 and GPS values 12–23. Carica and Salva let the base class handle its own data first, then
' reselect the module's section and read or write the settings. The shared GetProfileType and
' GetProfileIndex turn an NReg member name into a type code and a channel index.
Imports Landador.Configurazione
Imports ZNET.TestiNs

Namespace Moduli

    Public Class R_PASS_S
        Inherits Modulo

        ''' <summary>
        ''' Holds one False flag per digital output (DO_NUMBER entries), built by the constructor;
        ''' exposed through ToWrite but kept out of XML serialization.
        ''' </summary>
        Private mToWrite As New List(Of Boolean)

        ' Dig IN/OUT
        Private mSettingInput1 As Integer
        Private mSettingOutput1 As Integer
        Private mSettingInput2 As Integer
        Private mSettingOutput2 As Integer
        Private mSettingInput3 As Integer
        Private mSettingOutput3 As Integer
        Private mSettingInput4 As Integer
        Private mSettingOutput4 As Integer
        Private mSettingSicurezza As Integer

        Private mSettingAnaIn1 As Integer
        Private mSettingAnaIn2 As Integer

        Public Property SettingInput1() As Integer
            Get
                Return mSettingInput1
            End Get
            Set(ByVal Value As Integer)
                mSettingInput1 = Value
            End Set
        End Property
        Public Property SettingOutput1() As Integer
            Get
                Return mSettingOutput1
            End Get
            Set(ByVal Value As Integer)
                mSettingOutput1 = Value
            End Set
        End Property
        Public Property SettingInput2() As Integer
            Get
                Return mSettingInput2
            End Get
            Set(ByVal Value As Integer)
                mSettingInput2 = Value
            End Set
        End Property
        Public Property SettingOutput2() As Integer
            Get
                Return mSettingOutput2
            End Get
            Set(ByVal Value As Integer)
                mSettingOutput2 = Value
            End Set
        End Property
        Public Property SettingInput3() As Integer
            Get
                Return mSettingInput3
            End Get
            Set(ByVal Value As Integer)
                mSettingInput3 = Value
            End Set
        End Property
        Public Property SettingOutput3() As Integer
            Get
                Return mSettingOutput3
            End Get
            Set(ByVal Value As Integer)
                mSettingOutput3 = Value
            End Set
        End Property
        Public Property SettingInput4() As Integer
            Get
                Return mSettingInput4
            End Get
            Set(ByVal Value As Integer)
                mSettingInput4 = Value
            End Set
        End Property
        Public Property SettingOutput4() As Integer
            Get
                Return mSettingOutput4
            End Get
            Set(ByVal Value As Integer)
                mSettingOutput4 = Value
            End Set
        End Property

        Public Property SettingSicurezza() As Integer
            Get
                Return mSettingSicurezza
            End Get
            Set(ByVal Value As Integer)
                ' Out-of-range levels are replaced with 1 rather than rejected: 0 or 5 is stored
                ' as 1, and only 1 to 4 are kept as given.
                If Value < 1 OrElse Value > 4 Then Value = 1
                mSettingSicurezza = Value
            End Set
        End Property

        Public Property SettingAnaIn1() As Integer
            Get
                Return mSettingAnaIn1
            End Get
            Set(ByVal Value As Integer)
                mSettingAnaIn1 = Value
            End Set
        End Property
        Public Property SettingAnaIn2() As Integer
            Get
                Return mSettingAnaIn2
            End Get
            Set(ByVal Value As Integer)
                mSettingAnaIn2 = Value
            End Set
        End Property

        Public ReadOnly Property DigioConfTxt() As String
            Get
                Return getDigioConfTxt()
            End Get
        End Property

        Private Function getDigioConfTxt() As String
            ' The revision row is fixed at "0"; every other row pairs a setting's current value
            ' with its label, and rows come out in the order written here.
            Return "" _
                 & StratonProperties.FormatRow("0", "#00 - Revision") _
                 & StratonProperties.FormatRow(mSettingInput1.ToString, "#01 - DIGIN1 Mode") _
                 & StratonProperties.FormatRow(mSettingOutput1.ToString, "#02 - DIGOUT1 Mode") _
                 & StratonProperties.FormatRow(mSettingInput2.ToString, "#03 - DIGIN2 Mode") _
                 & StratonProperties.FormatRow(mSettingOutput2.ToString, "#04 - DIGOUT2 Mode") _
                 & StratonProperties.FormatRow(mSettingInput3.ToString, "#05 - DIGIN3 Mode") _
                 & StratonProperties.FormatRow(mSettingOutput3.ToString, "#06 - DIGOUT3 Mode") _
                 & StratonProperties.FormatRow(mSettingInput4.ToString, "#07 - DIGIN4 Mode") _
                 & StratonProperties.FormatRow(mSettingOutput4.ToString, "#08 - DIGOUT4 Mode") _
                 & StratonProperties.FormatRow(mSettingSicurezza.ToString, "#09 - Security Level [1..4]") _
                 & StratonProperties.FormatRow(mSettingAnaIn1.ToString, "#010 - ANAIN10 Mode (0:Voltage, 1:Current)") _
                 & StratonProperties.FormatRow(mSettingAnaIn2.ToString, "#011 - ANAIN11 Mode (0:Voltage, 1:Current)")
        End Function

        ''' <summary>
        ''' These are register positions in Registri; the indexers below add the same offsets (0, 4,
        ''' 8), and the profile functions compare incoming IDs against these member names.
        ''' </summary>
        Public Enum NReg
            DI_01 = 0
            DI_02 = 1
            DI_03 = 2
            DI_04 = 3
            DO_01 = 4
            DO_02 = 5
            DO_03 = 6
            DO_04 = 7
            AI_V1 = 8
            AI_V2 = 9
            AI_I1 = 10
            AI_I2 = 11
            ''' <summary>
            ''' The GPS registers have no indexer in this class; GetProfileType names every GPS
            ''' member except GPS_UTC.
            ''' </summary>
            GPS_UTC = 12
            GPS_LAT = 13
            GPS_LONG = 14
            GPS_HDOP = 15
            GPS_ALT = 16
            GPS_FIX = 17
            GPS_COG = 18
            GPS_SPKM = 19
            GPS_SPKN = 20
            GPS_DATE = 21
            GPS_NSAT = 22
            GPS_ERROR = 23
        End Enum

        ''' <summary>
        ''' Defaults are input modes 0, output modes 10, security level 1 and analog modes 0; Carica
        ''' can overwrite all of them from the INI.
        ''' </summary>
        Public Sub New()
            mSettingInput1 = 0
            mSettingOutput1 = 10
            mSettingInput2 = 0
            mSettingOutput2 = 10
            mSettingInput3 = 0
            mSettingOutput3 = 10
            mSettingInput4 = 0
            mSettingOutput4 = 10
            mSettingSicurezza = 1
            mSettingAnaIn1 = 0
            mSettingAnaIn2 = 0
            ' Builds the ToWrite list with DO_NUMBER (4) entries, one per digital output.
            For i As Integer = 0 To DO_NUMBER - 1
                mToWrite.Add(False)
            Next
        End Sub

        ''' <summary>
        ''' readFromIni and writeToIni share these key names, so a value saved under one name is
        ''' read back under the same name.
        ''' </summary>
        Private Const chSettingInput1 As String = "SettingInput1"
        Private Const chSettingInput2 As String = "SettingInput2"
        Private Const chSettingInput3 As String = "SettingInput3"
        Private Const chSettingInput4 As String = "SettingInput4"
        Private Const chSettingOutput1 As String = "SettingOutput1"
        Private Const chSettingOutput2 As String = "SettingOutput2"
        Private Const chSettingOutput3 As String = "SettingOutput3"
        Private Const chSettingOutput4 As String = "SettingOutput4"
        Private Const chSettingAnaIn1 As String = "SettingAnaIn1"
        Private Const chSettingAnaIn2 As String = "SettingAnaIn2"
        Private Const chSettingSicurezza As String = "SettingSicurezza"

        ''' <summary>
        ''' These are channel counts; the check routines test the literal range 0..3, so changing a
        ''' count does not change which indexes are accepted.
        ''' </summary>
        Public Const DI_NUMBER = 4
        Public Const DO_NUMBER = 4
        Public Const AI_NUMBER = 4

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 10
            End Get
        End Property

        ''' <summary>
        ''' Follows Indirizzo; the setter discards whatever is assigned.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Indirizzo
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property

        ''' <summary>
        ''' Fixed at 9600; the setter discards whatever is assigned.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return 9600
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property

        <Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property ToWrite() As List(Of Boolean)
            Get
                Return mToWrite
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return " " & NomeTipo
        End Function

        ''' <summary>
        ''' Each check accepts channels 0 to 3. Any other index throws a plain Exception carrying
        ''' the localized ErrNumeroCanale text, before any register is touched.
        ''' </summary>
        Private Sub checkDI(ByVal i As Integer)
            If i < 0 OrElse i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
        End Sub
        Private Sub checkDO(ByVal i As Integer)
            If i < 0 OrElse i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
        End Sub
        Private Sub checkAI(ByVal i As Integer)
            If i < 0 OrElse i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
        End Sub

        Default Public ReadOnly Property DI(ByVal i As Integer) As Boolean
            Get
                checkDI(i)
                ' DI(i) reads register i (DI_01..DI_04). As the Default property, module(2) is the
                ' same as module.DI(2).
                Return Registri(0 + i)(0)
            End Get
        End Property

        Public Property [DO](ByVal i As Integer) As Boolean
            Get
                checkDO(i)
                ' Digital outputs start at register 4, so DO(1) reads register 5 (DO_02).
                Return Registri(4 + i)(0)
            End Get
            Set(ByVal value As Boolean)
                checkDO(i)
                ' True is stored as 1 and False as 0 in the register's Valore.
                If value Then
                    Registri(4 + i).Valore = 1
                Else
                    Registri(4 + i).Valore = 0
                End If
            End Set
        End Property

        Public Property AI(ByVal i As Integer) As Short
            Get
                checkAI(i)
                ' Analog channel i maps to register 8+i. Channels 0 and 1 are the voltage
                ' registers AI_V1/AI_V2 and channels 2 and 3 are the current registers
                ' AI_I1/AI_I2, so AI(2) uses register 10.
                Return Registri(8 + i).Valore
            End Get
            Set(ByVal value As Short)
                checkAI(i)
                Registri(8 + i).Valore = value
            End Set
        End Property

        Private Sub readFromIni(ByVal ini As INI)
            ' A Nothing INI leaves every setting at its current value.
            If ini Is Nothing Then Exit Sub

            With ini
                ' The current section is remembered and put back after the reads, so the caller
                ' finds the INI on the same section afterwards.
                Dim s As String = .Sezione

                ' Each LeggiChiave call gets its own second argument. For channel 1 these are 2
                ' and 12, which differ from the constructor's 0 and 10; the other keys match the
                ' constructor.
                mSettingInput1 = ini.LeggiChiave(chSettingInput1, 2)
                mSettingOutput1 = ini.LeggiChiave(chSettingOutput1, 12)
                mSettingInput2 = ini.LeggiChiave(chSettingInput2, 0)
                mSettingOutput2 = ini.LeggiChiave(chSettingOutput2, 10)
                mSettingInput3 = ini.LeggiChiave(chSettingInput3, 0)
                mSettingOutput3 = ini.LeggiChiave(chSettingOutput3, 10)
                mSettingInput4 = ini.LeggiChiave(chSettingInput4, 0)
                mSettingOutput4 = ini.LeggiChiave(chSettingOutput4, 10)
                mSettingSicurezza = ini.LeggiChiave(chSettingSicurezza, 1)

                mSettingAnaIn1 = ini.LeggiChiave(chSettingAnaIn1, 0)
                mSettingAnaIn2 = ini.LeggiChiave(chSettingAnaIn2, 0)

                .Sezione = s
            End With
        End Sub

        Private Sub writeToIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                ' Writes every setting under the same key set readFromIni reads, then restores the
                ' section that was selected on entry.
                Dim s As String = .Sezione

                ini.ScriviChiave(chSettingInput1, mSettingInput1)
                ini.ScriviChiave(chSettingOutput1, mSettingOutput1)

                ini.ScriviChiave(chSettingInput2, mSettingInput2)
                ini.ScriviChiave(chSettingOutput2, mSettingOutput2)

                ini.ScriviChiave(chSettingInput3, mSettingInput3)
                ini.ScriviChiave(chSettingOutput3, mSettingOutput3)

                ini.ScriviChiave(chSettingInput4, mSettingInput4)
                ini.ScriviChiave(chSettingOutput4, mSettingOutput4)

                ini.ScriviChiave(chSettingSicurezza, mSettingSicurezza)

                ini.ScriviChiave(chSettingAnaIn1, mSettingAnaIn1)
                ini.ScriviChiave(chSettingAnaIn2, mSettingAnaIn2)
                .Sezione = s
            End With
        End Sub

        Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
            ' The base class loads its own data first; the section is then set again so the
            ' module's keys are read from sezione whatever the base call left selected.
            MyBase.Carica(ini, sezione)

            ini.Sezione = sezione
            readFromIni(ini)
        End Sub

        Public Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
            ' Saves the base data first, then reselects sezione so this module's keys land in that
            ' section.
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub


#Region "Compatibilita' Profilo"
        ''' <summary>
        ''' Maps an NReg member name to a type code: digital inputs give 0, digital outputs 1,
        ''' voltage inputs 3, current inputs 4, and GPS values 1 to 11 in enum order from GPS_LAT.
        ''' For example, "AI_I2" gives 4 and "GPS_COG" gives 6.
        ''' </summary>
        Public Shared Function GetProfileType(ByVal ID As String) As Integer
            Select Case ID
                Case NReg.DI_01.ToString, _
                     NReg.DI_02.ToString, _
                     NReg.DI_03.ToString, _
                     NReg.DI_04.ToString
                    Return 0
                Case NReg.DO_01.ToString, _
                     NReg.DO_02.ToString, _
                     NReg.DO_03.ToString, _
                     NReg.DO_04.ToString
                    Return 1
                Case NReg.AI_V1.ToString, _
                     NReg.AI_V2.ToString
                    Return 3
                Case NReg.AI_I1.ToString, _
                     NReg.AI_I2.ToString
                    Return 4
                ' GPS names are matched as literal strings, and their codes reuse numbers from the
                ' channel groups; GPS_LAT and DO_01 both give 1.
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
                ' GPS_UTC and any unlisted name end here with 0, the same code as a digital input.
                Case Else
                    Return 0
            End Select
        End Function

        ''' <summary>
        ''' Returns a channel's position within its own group, so one number serves DI, DO, AI_V and
        ''' AI_I names: "DO_03" gives 2 and "AI_V2" gives 1.
        ''' </summary>
        Public Shared Function GetProfileIndex(ByVal ID As String) As Integer
            Select Case ID
                Case NReg.DO_01.ToString, _
                     NReg.DI_01.ToString, _
                     NReg.AI_V1.ToString, _
                     NReg.AI_I1.ToString
                    Return 0
                Case NReg.DO_02.ToString, _
                      NReg.DI_02.ToString, _
                      NReg.AI_V2.ToString, _
                      NReg.AI_I2.ToString
                    Return 1
                Case NReg.DO_03.ToString, _
                     NReg.DI_03.ToString
                    Return 2
                Case NReg.DO_04.ToString, _
                     NReg.DI_04.ToString
                    Return 3
                ' GPS names and unknown IDs return 0, which cannot be told apart from channel 0.
                Case Else
                    Return 0
            End Select
        End Function

#End Region

    End Class

End Namespace
