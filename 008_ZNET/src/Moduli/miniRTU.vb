' Models a small remote terminal unit with two analog inputs, four digital inputs and two digital
' outputs. Live channel values are typed views over the Registri collection, laid out in NReg
' order: 16-bit values use one register each, while 32-bit and float values use an M/L pair with M
' at the lower index. Per-channel configuration lives in private arrays. The constructor seeds
' these arrays, Carica overwrites them through readFromIni, and Salva stores them through
' writeToIni. The shared GetProfileName and GetProfileEmbed functions turn NVar names into profile
' strings.
Imports Landador.Anagrafiche
Imports ZNET.ZClient

Namespace Moduli
    Public Class miniRTU
        Inherits Modulo

        ''' <summary>
        ''' Register layout, where each member's value is the register index: AI_1=0,
        ''' AI_FLOAT_1_M=2, DI_01=6, Totalizer_01_M=10, Counter_01_M=18, Period_01_M=26, DO_01=34,
        ''' AI_CONFIG_01=36, EXTPWR=38, VBAT_M=39, BTNST=41, giving 42 registers. The properties
        ''' below hard-code these offsets, so reordering members here does not move what they read.
        ''' </summary>
        Public Enum NReg
            AI_1 = 0
            AI_2
            AI_FLOAT_1_M
            AI_FLOAT_1_L
            AI_FLOAT_2_M
            AI_FLOAT_2_L
            DI_01
            DI_02
            DI_03
            DI_04
            Totalizer_01_M
            Totalizer_01_L
            Totalizer_02_M
            Totalizer_02_L
            Totalizer_03_M
            Totalizer_03_L
            Totalizer_04_M
            Totalizer_04_L
            Counter_01_M
            Counter_01_L
            Counter_02_M
            Counter_02_L
            Counter_03_M
            Counter_03_L
            Counter_04_M
            Counter_04_L
            Period_01_M
            Period_01_L
            Period_02_M
            Period_02_L
            Period_03_M
            Period_03_L
            Period_04_M
            Period_04_L
            DO_01
            DO_02
            AI_CONFIG_01
            AI_CONFIG_02
            EXTPWR
            VBAT_M
            VBAT_L
            BTNST
        End Enum

        ''' <summary>
        ''' Logical variables, one per value, with each M/L register pair folded into one name.
        ''' Their ToString names are the keys matched by GetProfileName and GetProfileEmbed.
        ''' </summary>
        Public Enum NVar
            AI_1 = 0
            AI_2
            AI_FLOAT_01
            AI_FLOAT_02
            DI_01
            DI_02
            DI_03
            DI_04
            Totalizer_01
            Totalizer_02
            Totalizer_03
            Totalizer_04
            Counter_01
            Counter_02
            Counter_03
            Counter_04
            Period_01
            Period_02
            Period_03
            Period_04
            DO_01
            DO_02
            EXTPWR
            VBAT
            BTNST
        End Enum

        ''' <summary>
        ''' Filled with 38 False flags by the constructor, one per register index 0 through 37
        ''' (NReg.AI_1 to NReg.AI_CONFIG_02). This class never changes them; they are exposed
        ''' through ToWrite.
        ''' </summary>
        Dim mToWrite As New List(Of Boolean)

        Public Sub New()
            ' 0 To 37 is inclusive, so the loop adds 38 entries.
            For i As Integer = 0 To 37
                mToWrite.Add(False)
            Next

            ' These defaults equal the fallbacks in readFromIni, so a new instance matches one
            ' loaded from an INI file that lacks the keys.
            For i As Integer = 0 To AI_NUMBER - 1
                mAI_TypeVoltage(i) = True
                mSamplesToAverage(i) = 32
                mBeginScale(i) = 0
                mEndScale(i) = 30000
                mBeginScaleEng(i) = 0
                mEndScaleEng(i) = 30000
            Next

            For i As Integer = 0 To DI_NUMBER - 1
                mFilterDI(i) = 100
            Next
        End Sub

        Public Overrides ReadOnly Property StatusRegister As Integer
            Get
                Return 10
            End Get
        End Property


        ''' <summary>
        ''' The getter always returns Indirizzo, and the empty setter discards assignments, so this
        ''' value cannot be set separately.
        ''' </summary>
        Public Overrides Property IndirizzoReg As Integer
            Get
                Return Indirizzo
            End Get
            Set(value As Integer)

            End Set
        End Property

        ''' <summary>
        ''' Fixed at 9600; assignments are discarded by the empty setter.
        ''' </summary>
        Public Overrides Property BaudRate As Integer
            Get
                Return 9600
            End Get
            Set(value As Integer)

            End Set
        End Property

        ''' <summary>
        ''' Kept out of XML serialization; the list is rebuilt by the constructor instead.
        ''' </summary>
        <Xml.Serialization.XmlIgnore>
        Public ReadOnly Property ToWrite As List(Of Boolean)
            Get
                Return mToWrite
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return " " & NomeTipo
        End Function

        Public Const DI_NUMBER As Integer = 4
        Public Const DO_NUMBER As Integer = 2
        Public Const AI_NUMBER As Integer = 2

        Private mSampleTime As UInt16 = 100
        Public Property SampleTime As UInt16
            Get
                Return mSampleTime
            End Get
            Set(value As UInt16)
                mSampleTime = value
            End Set
        End Property

        Private mDI_TypePNP As Boolean = True
        Public Property DI_TypePNP As Boolean
            Get
                Return mDI_TypePNP
            End Get
            Set(value As Boolean)
                mDI_TypePNP = value
            End Set
        End Property


        ''' <summary>
        ''' Marked Default, so instance(i) reads or writes this per-channel flag. An array declared
        ''' with upper bound AI_NUMBER - 1 holds AI_NUMBER elements.
        ''' </summary>
        Private mAI_TypeVoltage(AI_NUMBER - 1) As Boolean
        Default Public Property AI_TypeVoltage(i As Integer) As Boolean
            Get
                checkAI(i)
                Return mAI_TypeVoltage(i)
            End Get
            Set(value As Boolean)
                checkAI(i)
                mAI_TypeVoltage(i) = value
            End Set
        End Property

        Private mSamplesToAverage(AI_NUMBER - 1) As UInt16
        Public Property SamplesToAverage(i As Integer) As UInt16
            Get
                checkAI(i)
                Return mSamplesToAverage(i)
            End Get
            Set(value As UInt16)
                checkAI(i)
                mSamplesToAverage(i) = value
            End Set
        End Property

        Private mBeginScale(AI_NUMBER - 1) As Short
        Public Property BeginScale(i As Integer) As Short
            Get
                checkAI(i)
                Return mBeginScale(i)
            End Get
            Set(value As Short)
                checkAI(i)
                mBeginScale(i) = value
            End Set
        End Property

        Private mEndScale(AI_NUMBER - 1) As Short
        Public Property EndScale(i As Integer) As Short
            Get
                checkAI(i)
                Return mEndScale(i)
            End Get
            Set(value As Short)
                checkAI(i)
                mEndScale(i) = value
            End Set
        End Property

        Private mBeginScaleEng(AI_NUMBER - 1) As Single
        Public Property BeginScaleEng(i As Integer) As Single
            Get
                checkAI(i)
                Return mBeginScaleEng(i)
            End Get
            Set(value As Single)
                checkAI(i)
                mBeginScaleEng(i) = value
            End Set
        End Property

        Private mEndScaleEng(AI_NUMBER - 1) As Single
        Public Property EndScaleEng(i As Integer) As Single
            Get
                checkAI(i)
                Return mEndScaleEng(i)
            End Get
            Set(value As Single)
                checkAI(i)
                mEndScaleEng(i) = value
            End Set
        End Property

        ''' <summary>
        ''' One value per digital input, defaulting to 100 in both the constructor and readFromIni.
        ''' </summary>
        Private mFilterDI(DI_NUMBER - 1) As UInt16
        Public Property FilterDI(i As Integer) As UInt16
            Get
                checkDI(i)
                Return mFilterDI(i)
            End Get
            Set(value As UInt16)
                checkDI(i)
                mFilterDI(i) = value
            End Set
        End Property

        ''' <summary>
        ''' Each indexed property calls one of these guards before touching an array or register. An
        ''' out-of-range channel therefore raises a plain Exception with the localized
        ''' channel-number message, rather than an index error.
        ''' </summary>
        Private Sub checkDI(i As Integer)
            If (i < 0) OrElse (i > DI_NUMBER - 1) Then
                Throw New Exception(ZNET.TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
            End If
        End Sub

        Private Sub checkDO(i As Integer)
            If (i < 0) OrElse (i > DO_NUMBER - 1) Then
                Throw New Exception(ZNET.TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
            End If
        End Sub

        Private Sub checkAI(i As Integer)
            If (i < 0) OrElse (i > AI_NUMBER - 1) Then
                Throw New Exception(ZNET.TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
            End If
        End Sub

        ''' <summary>
        ''' Uses element 0 of register 6 + i (NReg.DI_01 = 6); for example, DI(2) maps to register 8
        ''' (DI_03).
        ''' </summary>
        Public Property DI(i As Integer) As Boolean
            Get
                checkDI(i)
                Return Registri(6 + i)(0)
            End Get
            Set(value As Boolean)
                checkDI(i)
                Registri(6 + i)(0) = value
            End Set
        End Property

        ''' <summary>
        ''' Uses registers 34 and 35. The getter reads element 0, but the setter replaces the whole
        ''' Valore with 1 or 0.
        ''' </summary>
        Public Property [DO](i As Integer) As Boolean
            Get
                checkDO(i)
                Return Registri(34 + i)(0)
            End Get
            Set(value As Boolean)
                checkDO(i)
                If value Then
                    Registri(34 + i).Valore = 1
                Else
                    Registri(34 + i).Valore = 0
                End If
            End Set
        End Property

        ''' <summary>
        ''' Analog raw values sit directly at registers 0 and 1. They are read and written as Valore
        ''' without scaling.
        ''' </summary>
        Public Property AI(i As Integer) As Int16
            Get
                checkAI(i)
                Return Registri(0 + i).Valore
            End Get
            Set(value As Int16)
                checkAI(i)
                Registri(0 + i).Valore = value
            End Set
        End Property

        ''' <summary>
        ''' For channel i, the M register is 2 + 2i and the L register is 3 + 2i; for example, i = 1
        ''' uses 4 (AI_FLOAT_2_M) and 5. The getter passes (L, M) to Shorts_To_Single. The setter
        ''' puts LoShort into L and HiShort into M, keeping the same pairing.
        ''' </summary>
        Public Property AI_Float(i As Integer) As Single
            Get
                checkAI(i)
                Return Landador.Utils.Converter.Shorts_To_Single(Registri(3 + i * 2).Valore, Registri(2 + i * 2).Valore)
            End Get
            Set(value As Single)
                checkAI(i)
                Registri(3 + i * 2).Valore = Landador.Utils.Converter.LoShort(value)
                Registri(2 + i * 2).Valore = Landador.Utils.Converter.HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Guarded by checkDI because there is one totalizer per digital input. Channel i uses M =
        ''' 10 + 2i and L = 11 + 2i, so i = 3 maps to registers 16 and 17.
        ''' </summary>
        Public Property Totalizer(i As Integer) As UInt32
            Get
                checkDI(i)
                Return Landador.Utils.Converter.Shorts_To_UInteger(Registri(11 + i * 2).Valore, Registri(10 + i * 2).Valore)
            End Get
            Set(value As UInt32)
                checkDI(i)
                Registri(11 + i * 2).Valore = Landador.Utils.Converter.LoShort(value)
                Registri(10 + i * 2).Valore = Landador.Utils.Converter.HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Same M/L pairing as Totalizer, starting at 18; for example, channel 0 uses registers 18
        ''' and 19, and channel 3 uses 24 and 25.
        ''' </summary>
        Public Property Counter(i As Integer) As UInt32
            Get
                checkDI(i)
                Return Landador.Utils.Converter.Shorts_To_UInteger(Registri(19 + i * 2).Valore, Registri(18 + i * 2).Valore)
            End Get
            Set(value As UInt32)
                checkDI(i)
                Registri(19 + i * 2).Valore = Landador.Utils.Converter.LoShort(value)
                Registri(18 + i * 2).Valore = Landador.Utils.Converter.HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Same pairing again, starting at 26; for example, channel 2 uses registers 30 and 31.
        ''' </summary>
        Public Property Period(i As Integer) As UInt32
            Get
                checkDI(i)
                Return Landador.Utils.Converter.Shorts_To_UInteger(Registri(27 + i * 2).Valore, Registri(26 + i * 2).Valore)
            End Get
            Set(value As UInt32)
                checkDI(i)
                Registri(27 + i * 2).Valore = Landador.Utils.Converter.LoShort(value)
                Registri(26 + i * 2).Valore = Landador.Utils.Converter.HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Uses element 0 of register 36 + i, one per analog input, so it is guarded by checkAI.
        ''' </summary>
        Public Property AI_Config(i As Integer) As Boolean
            Get
                checkAI(i)
                Return Registri(36 + i)(0)
            End Get
            Set(value As Boolean)
                checkAI(i)
                Registri(36 + i)(0) = value
            End Set
        End Property

        ''' <summary>
        ''' Groups variables by kind: all analog names, including both float variables, share one
        ''' profile, and each other group shares its own. Any other string, including NReg-only
        ''' names such as "AI_FLOAT_1_M", gets "Error".
        ''' </summary>
        Public Shared Function GetProfileName(ByVal ID As String) As String
            Select Case ID
                Case NVar.AI_1.ToString, NVar.AI_2.ToString, NVar.AI_FLOAT_01.ToString, NVar.AI_FLOAT_02.ToString
                    Return "ZTWSRTU_AIN"
                Case NVar.DI_01.ToString, NVar.DI_02.ToString, NVar.DI_03.ToString, NVar.DI_04.ToString
                    Return "ZTWSRTU_DIN"
                Case NVar.Totalizer_01.ToString, NVar.Totalizer_02.ToString, NVar.Totalizer_03.ToString, NVar.Totalizer_04.ToString
                    Return "ZTWSRTU_TOT"
                Case NVar.Counter_01.ToString, NVar.Counter_02.ToString, NVar.Counter_03.ToString, NVar.Counter_04.ToString
                    Return "ZTWSRTU_CNT"
                Case NVar.Period_01.ToString, NVar.Period_02.ToString, NVar.Period_03.ToString, NVar.Period_04.ToString
                    Return "ZTWSRTU_TDIN"
                Case NVar.DO_01.ToString, NVar.DO_02.ToString
                    Return "ZTWSRTU_DOUT"
                Case NVar.EXTPWR.ToString
                    Return "ZTWSRTU_BTPE"
                Case NVar.VBAT.ToString
                    Return "ZTWSRTU_VBAT"
                Case NVar.BTNST.ToString
                    Return "ZTWSRTU_ONOFF"
            End Select
            Return "Error"
        End Function

        ''' <summary>
        ''' Gives each variable's position within its group. Analog positions run 0–3 across AI_1,
        ''' AI_2, AI_FLOAT_01 and AI_FLOAT_02, so the float variables get Index=2 and 3. Outputs
        ''' only reach Index=1. The three single-value variables return a tag with an empty value.
        ''' </summary>
        Public Shared Function GetProfileEmbed(ByVal ID As String) As String
            Select Case ID
                Case NVar.AI_1.ToString, NVar.DI_01.ToString, NVar.Totalizer_01.ToString, NVar.Counter_01.ToString, NVar.Period_01.ToString, NVar.DO_01.ToString
                    Return "(Vers=1 Index=0)"
                Case NVar.AI_2.ToString, NVar.DI_02.ToString, NVar.Totalizer_02.ToString, NVar.Counter_02.ToString, NVar.Period_02.ToString, NVar.DO_02.ToString
                    Return "(Vers=1 Index=1)"
                Case NVar.AI_FLOAT_01.ToString, NVar.DI_03.ToString, NVar.Totalizer_03.ToString, NVar.Counter_03.ToString, NVar.Period_03.ToString
                    Return "(Vers=1 Index=2)"
                Case NVar.AI_FLOAT_02.ToString, NVar.DI_04.ToString, NVar.Totalizer_04.ToString, NVar.Counter_04.ToString, NVar.Period_04.ToString
                    Return "(Vers=1 Index=3)"
                Case NVar.EXTPWR.ToString
                    Return "(BTPE=)"
                Case NVar.VBAT.ToString
                    Return "(VBAT=)"
                Case NVar.BTNST.ToString
                    Return "(ONOFF=)"
            End Select
            Return "Error"
        End Function

        ''' <summary>
        ''' INI key names shared by readFromIni and writeToIni. Per-channel keys append the channel
        ''' number; for example, channel 1's begin scale is stored as "BeginScale1".
        ''' </summary>
        Const chSampleTime As String = "SampleTime"
        Const chDI_TypePNP As String = "DI_TypePNP"
        Const chAI_TypeVoltage As String = "AI_TypeVoltage"
        Const chSamplesToAverage As String = "SamplesToAverage"
        Const chBeginScale As String = "BeginScale"
        Const chEndScale As String = "EndScale"
        Const chBeginScaleEng As String = "BeginScaleEng"
        Const chEndScaleEng As String = "EndScaleEng"
        Const chFilterDI As String = "FilterDI"

        ''' <summary>
        ''' Reads from whatever section the caller has already selected; the section is saved and
        ''' put back but not changed here. If ini is Nothing, the call does nothing and the current
        ''' values stay.
        ''' </summary>
        Private Sub readFromIni(ini As Landador.Configurazione.INI)
            If ini IsNot Nothing Then
                With ini
                    Dim oldSection As String = .Sezione
                    mSampleTime = ini.LeggiChiave(chSampleTime, 100)

                    mDI_TypePNP = ini.LeggiChiave(chDI_TypePNP, True)
                    For i As Integer = 0 To AI_NUMBER - 1
                        mAI_TypeVoltage(i) = ini.LeggiChiave(chAI_TypeVoltage & i, True)
                        mSamplesToAverage(i) = ini.LeggiChiave(chSamplesToAverage & i, 32)
                        mBeginScale(i) = ini.LeggiChiave(chBeginScale & i, 0)
                        mEndScale(i) = ini.LeggiChiave(chEndScale & i, 30000)

                        Dim tmp As Single
                        ' The engineering-scale floats are stored as invariant-culture text, so
                        ' "1.5" reads back the same on any machine locale. If TryParse fails, tmp
                        ' becomes 0 rather than the default string's value.
                        Single.TryParse(ini.LeggiChiave(chBeginScaleEng & i, "0"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, tmp)
                        mBeginScaleEng(i) = tmp
                        Single.TryParse(ini.LeggiChiave(chEndScaleEng & i, "30000"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, tmp)
                        mEndScaleEng(i) = tmp
                    Next
                    For i As Integer = 0 To DI_NUMBER - 1
                        mFilterDI(i) = ini.LeggiChiave(chFilterDI & i, 100)
                    Next
                    .Sezione = oldSection
                End With
            End If
        End Sub

        ''' <summary>
        ''' Mirrors readFromIni key for key. Any key added to one method must be added to the other,
        ''' or it will not round-trip.
        ''' </summary>
        Private Sub writeToIni(ini As Landador.Configurazione.INI)
            If ini IsNot Nothing Then
                With ini
                    Dim oldSection As String = .Sezione
                    ini.ScriviChiave(chSampleTime, mSampleTime)

                    ini.ScriviChiave(chDI_TypePNP, mDI_TypePNP)
                    For i As Integer = 0 To AI_NUMBER - 1
                        ini.ScriviChiave(chAI_TypeVoltage & i, mAI_TypeVoltage(i))
                        ini.ScriviChiave(chSamplesToAverage & i, mSamplesToAverage(i))
                        ini.ScriviChiave(chBeginScale & i, mBeginScale(i))
                        ini.ScriviChiave(chEndScale & i, mEndScale(i))
                        ' Written with the invariant culture so readFromIni's invariant TryParse
                        ' can read it back.
                        ini.ScriviChiave(chBeginScaleEng & i, mBeginScaleEng(i).ToString(Globalization.CultureInfo.InvariantCulture))
                        ini.ScriviChiave(chEndScaleEng & i, mEndScaleEng(i).ToString(Globalization.CultureInfo.InvariantCulture))
                    Next
                    For i As Integer = 0 To DI_NUMBER - 1
                        ini.ScriviChiave(chFilterDI & i, mFilterDI(i))
                    Next
                    .Sezione = oldSection
                End With
            End If
        End Sub

        ''' <summary>
        ''' The base class loads its own settings first. Then the section is switched to sezione for
        ''' readFromIni and restored afterwards, so the caller's selected section is unchanged.
        ''' ini.Sezione is read here, so ini must not be Nothing even though readFromIni checks for
        ''' it.
        ''' </summary>
        Public Overrides Sub Carica(ini As Landador.Configurazione.INI, sezione As String)
            MyBase.Carica(ini, sezione)

            Dim oldSection As String = ini.Sezione
            ini.Sezione = sezione

            readFromIni(ini)

            ini.Sezione = oldSection
        End Sub

        ''' <summary>
        ''' Same order as Carica: base settings first, then this module's keys in sezione, then the
        ''' caller's section is restored.
        ''' </summary>
        Public Overrides Sub Salva(ini As Landador.Configurazione.INI, sezione As String)
            MyBase.Salva(ini, sezione)

            Dim oldSection As String = ini.Sezione
            ini.Sezione = sezione

            writeToIni(ini)

            ini.Sezione = oldSection
        End Sub

    End Class

End Namespace
