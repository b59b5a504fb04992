' Models a TWS4_IO module on Modulo with six digital channel mode settings and a security level.
' The settings are stored as INI keys and rendered as numbered configuration rows. Only digital
' inputs 3 and 4 and digital outputs 1 to 4 are mapped to registers, at the offsets listed in
' NReg. Carica and Salva run the base class first, reselect the module's section and then read or
' write the settings. The shared profile functions turn an NReg name into a type code and a
' channel index.
Imports Landador.Configurazione
Imports ZNET.TestiNs

Namespace Moduli

    Public Class TWS4_IO
        Inherits Modulo

        ''' <summary>
        ''' Holds DO_NUMBER False flags built in the constructor and is kept out of XML
        ''' serialization.
        ''' </summary>
        Private mToWrite As New List(Of Boolean)

        ' Dig IN/OUT
        Private mSettingInput1 As Integer
        Private mSettingOutput1 As Integer
        Private mSettingInput2 As Integer
        Private mSettingOutput2 As Integer
        Private mSettingInOut1 As Integer
        Private mSettingInOut2 As Integer
        Private mSettingSicurezza As Integer

        ''' <summary>
        ''' This setter discards the value, as do those of SettingOutput1, SettingInput2 and
        ''' SettingInOut1; these four fields change only in the constructor or in readFromIni.
        ''' </summary>
        Public Property SettingInput1() As Integer
            Get
                Return mSettingInput1
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property
        Public Property SettingOutput1() As Integer
            Get
                Return mSettingOutput1
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property
        Public Property SettingInput2() As Integer
            Get
                Return mSettingInput2
            End Get
            Set(ByVal Value As Integer)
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
        Public Property SettingInOut1() As Integer
            Get
                Return mSettingInOut1
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property
        Public Property SettingInOut2() As Integer
            Get
                Return mSettingInOut2
            End Get
            Set(ByVal Value As Integer)
                mSettingInOut2 = Value
            End Set
        End Property

        Public Property SettingSicurezza() As Integer
            Get
                Return mSettingSicurezza
            End Get
            Set(ByVal Value As Integer)
                ' Values outside 1..4 become 1; 7, for example, is stored as 1.
                If Value < 1 OrElse Value > 4 Then Value = 1
                mSettingSicurezza = Value
            End Set
        End Property

        Public ReadOnly Property DigioConfTxt() As String
            Get
                Return getDigioConfTxt()
            End Get
        End Property

        Private Function getDigioConfTxt() As String
            ' The six DIGIO rows follow the field order Input1, Output1, Input2, Output2, InOut1,
            ' InOut2, so DIGIO3 shows SettingInput2 and DIGIO5 shows SettingInOut1.
            Return "" _
                 & StratonProperties.FormatRow("0", "#00 - Revision") _
                 & StratonProperties.FormatRow(mSettingInput1.ToString, "#01 - DIGIO1 Mode") _
                 & StratonProperties.FormatRow(mSettingOutput1.ToString, "#02 - DIGIO2 Mode") _
                 & StratonProperties.FormatRow(mSettingInput2.ToString, "#03 - DIGIO3 Mode") _
                 & StratonProperties.FormatRow(mSettingOutput2.ToString, "#04 - DIGIO4 Mode") _
                 & StratonProperties.FormatRow(mSettingInOut1.ToString, "#05 - DIGIO5 Mode") _
                 & StratonProperties.FormatRow(mSettingInOut2.ToString, "#06 - DIGIO6 Mode") _
                 & StratonProperties.FormatRow(mSettingSicurezza.ToString, "#07 - Security Level [1..4]")
        End Function

        ''' <summary>
        ''' Each default here matches the second argument readFromIni passes for the same key.
        ''' </summary>
        Public Sub New()
            mSettingInput1 = 99
            mSettingOutput1 = 12
            mSettingInput2 = 99
            mSettingOutput2 = 10
            mSettingInOut1 = 2
            mSettingInOut2 = 10
            mSettingSicurezza = 1

            For i As Integer = 0 To DO_NUMBER - 1
                mToWrite.Add(False)
            Next
        End Sub

        ''' <summary>
        ''' Register positions: the two digital inputs occupy 0 and 1 and the four outputs 2 to 5;
        ''' there are no DI_01 or DI_02 registers.
        ''' </summary>
        Public Enum NReg
            DI_03 = 0
            DI_04 = 1
            DO_01 = 2
            DO_02 = 3
            DO_03 = 4
            DO_04 = 5
        End Enum
        ''' <summary>
        ''' checkDI accepts only channels 2 and 3, whatever DI_NUMBER says.
        ''' </summary>
        Public Const DI_NUMBER = 4
        Public Const DO_NUMBER = 4

        Private Const chSettingInput1 As String = "SettingInput1"
        Private Const chSettingInput2 As String = "SettingInput2"
        Private Const chSettingOutput1 As String = "SettingOutput1"
        Private Const chSettingOutput2 As String = "SettingOutput2"
        Private Const chSettingInOut1 As String = "SettingInOut1"
        Private Const chSettingInOut2 As String = "SettingInOut2"
        Private Const chSettingSicurezza As String = "SettingSicurezza"

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 10
            End Get
        End Property

        ''' <summary>
        ''' The status register is fixed at 10, the address follows Indirizzo and the baud rate is
        ''' fixed at 9600; both setters discard their values.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Indirizzo
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property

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

        Private Sub checkDI(ByVal i As Integer)
            ' Digital inputs are numbered 2 and 3 here, matching DI_03 and DI_04; any other index
            ' throws with the localized channel-number message.
            If i < 2 OrElse i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
        End Sub
        Private Sub checkDO(ByVal i As Integer)
            If i < 0 OrElse i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
        End Sub

        Default Public ReadOnly Property DI(ByVal i As Integer) As Boolean
            Get
                checkDI(i)
                ' Input numbers are shifted down by 2 to reach the registers: DI(2) reads register
                ' 0 (DI_03) and DI(3) reads register 1 (DI_04). As the Default property, module(3)
                ' equals module.DI(3).
                Return Registri(i - 2)(0)
            End Get
        End Property

        Public Property [DO](ByVal i As Integer) As Boolean
            Get
                checkDO(i)
                ' Outputs start at register 2, so DO(0) reads DO_01 at 2 and DO(3) reads DO_04 at
                ' 5.
                Return Registri(2 + i)(0)
            End Get
            Set(ByVal value As Boolean)
                checkDO(i)
                ' The register value is written as 1 for True and 0 for False.
                If value Then
                    Registri(2 + i).Valore = 1
                Else
                    Registri(2 + i).Valore = 0
                End If
            End Set
        End Property

        Private Sub readFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub

            With ini
                ' The section is saved and restored around the reads, leaving the INI on the
                ' section Carica selected.
                Dim s As String = .Sezione

                mSettingInput1 = ini.LeggiChiave(chSettingInput1, 99)
                mSettingOutput1 = ini.LeggiChiave(chSettingOutput1, 12)
                mSettingInput2 = ini.LeggiChiave(chSettingInput2, 99)
                mSettingOutput2 = ini.LeggiChiave(chSettingOutput2, 10)
                mSettingInOut1 = ini.LeggiChiave(chSettingInOut1, 2)
                mSettingInOut2 = ini.LeggiChiave(chSettingInOut2, 10)
                mSettingSicurezza = ini.LeggiChiave(chSettingSicurezza, 1)

                .Sezione = s
            End With
        End Sub

        Private Sub writeToIni(ByVal ini As INI)
            ' Writes the same seven keys readFromIni reads, then restores the entry section; a
            ' Nothing INI writes nothing.
            If ini Is Nothing Then Exit Sub
            With ini
                Dim s As String = .Sezione

                ini.ScriviChiave(chSettingInput1, mSettingInput1)
                ini.ScriviChiave(chSettingOutput1, mSettingOutput1)

                ini.ScriviChiave(chSettingInput2, mSettingInput2)
                ini.ScriviChiave(chSettingOutput2, mSettingOutput2)

                ini.ScriviChiave(chSettingInOut1, mSettingInOut1)
                ini.ScriviChiave(chSettingInOut2, mSettingInOut2)

                ini.ScriviChiave(chSettingSicurezza, mSettingSicurezza)

                .Sezione = s
            End With
        End Sub

        Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
            ' The base class loads first; the section is then set again so this module's keys come
            ' from sezione.
            MyBase.Carica(ini, sezione)

            ini.Sezione = sezione
            readFromIni(ini)
        End Sub

        Public Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
            ' Saves the base data first, then reselects sezione for this module's keys.
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub


#Region "Compatibilita' Profilo"
        ''' <summary>
        ''' Only the four DO names give type 1; DI_03, DI_04 and every unknown ID give 0.
        ''' </summary>
        Public Shared Function GetProfileType(ByVal ID As String) As Integer
            Select Case ID
                Case NReg.DO_01.ToString, _
                     NReg.DO_02.ToString, _
                     NReg.DO_03.ToString, _
                     NReg.DO_04.ToString
                    Return 1
                Case Else
                    Return 0
            End Select
        End Function

        ''' <summary>
        ''' Returns the channel number the indexers use: DO_01 gives 0, DI_03 and DO_03 give 2, and
        ''' DI_04 and DO_04 give 3. Unknown IDs also give 0.
        ''' </summary>
        Public Shared Function GetProfileIndex(ByVal ID As String) As Integer
            Select Case ID
                Case NReg.DO_01.ToString
                    Return 0
                Case NReg.DO_02.ToString
                    Return 1
                Case NReg.DO_03.ToString, NReg.DI_03.ToString
                    Return 2
                Case NReg.DO_04.ToString, NReg.DI_04.ToString
                    Return 3
                Case Else
                    Return 0
            End Select
        End Function
#End Region

    End Class

End Namespace
