' Models a two-channel analog-input module on top of Modulo. Live values sit in the inherited
' Registri array, addressed by NReg positions. Channel settings (sample time, voltage flag,
' averaging, raw and engineering scale limits) live in private two-element arrays. Every
' per-channel accessor calls checkAI first, so only channels 0 and 1 reach the arrays or
' registers. Carica and Salva run the base step, switch the INI object to the requested section,
' call readFromIni or writeToIni, and then restore the caller's section.
Imports System.Collections.Generic

Imports System.Xml.Serialization

Imports Landador
Imports Landador.Utils
Imports ZNET.TestiNs

Namespace Moduli
  Public Class Tws11
    Inherits Modulo

#Region " REGISTRI "

    ''' <summary>
    ''' The ordinal position of each member is its offset into Registri. AI_1 + i picks raw channel
    ''' i. Each float channel takes two adjacent entries, M before L.
    ''' </summary>
    Public Enum NReg
      AI_1
      AI_2

      ''' <summary>
      ''' AI_FLOAT_1_M=2, AI_FLOAT_1_L=3, AI_FLOAT_2_M=4 and AI_FLOAT_2_L=5, so adding i*2 to the
      ''' channel-1 member lands on the same half of channel 2.
      ''' </summary>
      AI_FLOAT_1_M
      AI_FLOAT_1_L
      AI_FLOAT_2_M
      AI_FLOAT_2_L

      AI_CONFIG_01

      AI_CONFIG_02
    End Enum

    ''' <summary>
    ''' These names are what GetProfileName and GetProfileEmbed match against, through their
    ''' ToString text.
    ''' </summary>
    Public Enum NVar
      AI_1
      AI_2
      AI_FLOAT_1
      AI_FLOAT_2
    End Enum

#End Region

#Region "CONFIGURATION"

    ''' <summary>
    ''' In the INI, each per-channel key gets the channel index appended, so BeginScale is stored as
    ''' BeginScale0 and BeginScale1.
    ''' </summary>
    Private Const chSampleTime As String = "SampleTime"
    Private Const chAI_TypeVoltage As String = "AI_TypeVoltage"
    Private Const chSamplesToAverage As String = "SamplesToAverage"
    Private Const chBeginScale As String = "BeginScale"
    Private Const chEndScale As String = "EndScale"
    Private Const chBeginScaleEng As String = "BeginScaleEng"
    Private Const chEndScaleEng As String = "EndScaleEng"

    Public Const AI_NUMBER As Integer = 2

    ''' <summary>
    ''' The constructor fills this with eight False entries. It is exposed only through ToWrite and
    ''' is not used elsewhere in this class.
    ''' </summary>
    Private mToWrite As New List(Of Boolean)

    Private mSampleTime As UInt16 = 100
    ''' <summary>
    ''' An upper bound of 1 gives two elements, which matches AI_NUMBER and the 0..1 range enforced
    ''' by checkAI.
    ''' </summary>
    Private mAI_TypeVoltage(1) As Boolean
    Private mSamplesToAverage(1) As UInt16
    Private mBeginScale(1) As Int16
    Private mEndScale(1) As Int16
    Private mBeginScaleEng(1) As Single
    Private mEndScaleEng(1) As Single

    Public Property SampleTime() As UInt16
      Get
        Return mSampleTime
      End Get
      Set(ByVal value As UInt16)
        mSampleTime = value
      End Set
    End Property

    ''' <summary>
    ''' As the Default property, module(i) on an instance reads or writes this voltage flag for
    ''' channel i.
    ''' </summary>
    Default Public Property AI_TypeVoltage(ByVal i As Integer) As Boolean
      Get
        checkAI(i)
        Return mAI_TypeVoltage(i)
      End Get
      Set(ByVal value As Boolean)
        checkAI(i)
        mAI_TypeVoltage(i) = value
      End Set
    End Property
    Public Property SamplesToAverage(ByVal i As Integer) As UInt16
      Get
        checkAI(i)
        Return mSamplesToAverage(i)
      End Get
      Set(ByVal value As UInt16)
        checkAI(i)
        mSamplesToAverage(i) = value
      End Set
    End Property
    Public Property BeginScale(ByVal i As Integer) As Int16
      Get
        checkAI(i)
        Return mBeginScale(i)
      End Get
      Set(ByVal value As Int16)
        checkAI(i)
        mBeginScale(i) = value
      End Set
    End Property
    Public Property EndScale(ByVal i As Integer) As Int16
      Get
        checkAI(i)
        Return mEndScale(i)
      End Get
      Set(ByVal value As Int16)
        checkAI(i)
        mEndScale(i) = value
      End Set
    End Property

    Public Property BeginScaleEng(ByVal i As Integer) As Single
      Get
        checkAI(i)
        Return mBeginScaleEng(i)
      End Get
      Set(ByVal value As Single)
        checkAI(i)
        mBeginScaleEng(i) = value
      End Set
    End Property
    Public Property EndScaleEng(ByVal i As Integer) As Single
      Get
        checkAI(i)
        Return mEndScaleEng(i)
      End Get
      Set(ByVal value As Single)
        checkAI(i)
        mEndScaleEng(i) = value
      End Set
    End Property

#End Region

    ''' <summary>
    ''' The defaults set here are the same values readFromIni falls back to when a key is absent.
    ''' </summary>
    Public Sub New()
      Dim i As Integer

      'inizializza la lista dei check
      For i = 0 To 7
        mToWrite.Add(False)
      Next

      For i = 0 To 1
        mAI_TypeVoltage(i) = True
        mSamplesToAverage(i) = 32
        mBeginScale(i) = 0
        mEndScale(i) = 30000

        mBeginScaleEng(i) = 0
        mEndScaleEng(i) = 30000
      Next
    End Sub

    ''' <summary>
    ''' The status register index is fixed at 10. The IndirizzoReg and BaudRate setters below
    ''' discard the value, so assigning them has no effect.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return 10
      End Get
    End Property
    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Indirizzo
      End Get
      Set(ByVal value As Integer)
      End Set
    End Property
    Public Overrides Property BaudRate() As Integer
      Get
        Return 9600
      End Get
      Set(ByVal value As Integer)
      End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property ToWrite() As List(Of Boolean)
      Get
        Return mToWrite
      End Get
    End Property

    Public Overrides Function ToString() As String
      Return " " & NomeTipo
    End Function

    ''' <summary>
    ''' Any index outside 0..1 raises a plain Exception carrying the localized channel-number error
    ''' text.
    ''' </summary>
    Private Sub checkAI(ByVal i As Integer)
      If (i < 0) OrElse (i > 1) Then
        Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
      End If
    End Sub

    'lettura e scrittura analogica
    Public Property AI(ByVal i As Integer) As Int16
      Get
        checkAI(i)
        Return Registri(NReg.AI_1 + i).Valore
      End Get
      Set(ByVal value As Int16)
        checkAI(i)
        Registri(NReg.AI_1 + i).Valore = value
      End Set
    End Property
    Public Property AI_Float(ByVal i As Integer) As Single
      Get
        checkAI(i)
        ' The Single is rebuilt from two 16-bit registers, low word passed first and high word
        ' second. For i=1 the i*2 offset moves from indices 3/2 to 5/4.
        Return Converter.Shorts_To_Single(Registri(NReg.AI_FLOAT_1_L + i * 2).Valore, Registri(NReg.AI_FLOAT_1_M + i * 2).Valore)
      End Get
      Set(ByVal value As Single)
        checkAI(i)
        ' The setter splits the value into its low and high 16-bit halves and stores them in the
        ' same two registers the getter reads.
        Registri(NReg.AI_FLOAT_1_L + i * 2).Valore = Converter.LoShort(value)
        Registri(NReg.AI_FLOAT_1_M + i * 2).Valore = Converter.HiShort(value)
      End Set
    End Property
    Public Property AI_Config(ByVal i As Integer) As Boolean
      Get
        checkAI(i)
        ' This reads and writes element 0 of the config register's default indexed member, not the
        ' whole register value.
        Return Registri(NReg.AI_CONFIG_01 + i)(0)
      End Get
      Set(ByVal value As Boolean)
        checkAI(i)
        Registri(NReg.AI_CONFIG_01 + i)(0) = value
      End Set
    End Property

    ''' <summary>
    ''' All four NVar names share a single profile name. Any other ID returns the string Error
    ''' instead of throwing.
    ''' </summary>
    Public Shared Function GetProfileName(ByVal ID As String) As String
      Select Case ID
        Case NVar.AI_1.ToString, _
             NVar.AI_2.ToString, _
             NVar.AI_FLOAT_1.ToString, _
             NVar.AI_FLOAT_2.ToString
          Return "ZTWSRTU_AIN"
        Case Else
          Return "Error"
      End Select
    End Function

    ''' <summary>
    ''' The Index value follows the NVar position 0..3. Unknown IDs return Error.
    ''' </summary>
    Public Shared Function GetProfileEmbed(ByVal ID As String) As String
      Select Case ID
        Case NVar.AI_1.ToString
          Return "(Vers=1 Index=0)"
        Case NVar.AI_2.ToString
          Return "(Vers=1 Index=1)"
        Case NVar.AI_FLOAT_1.ToString
          Return "(Vers=1 Index=2)"
        Case NVar.AI_FLOAT_2.ToString
          Return "(Vers=1 Index=3)"
        Case Else
          Return "Error"
      End Select
    End Function

    'carico e salvo la configurazione
    Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)

      ' A Nothing ini is skipped silently, leaving the current settings untouched.
      If Not ini Is Nothing Then
        With ini
          Dim sez As String = .Sezione

          ' The second argument is the fallback value. It matches the constructor default.
          mSampleTime = ini.LeggiChiave(chSampleTime, 100)

          For i As Integer = 0 To AI_NUMBER - 1
            mAI_TypeVoltage(i) = ini.LeggiChiave(chAI_TypeVoltage & i, True)
            mSamplesToAverage(i) = ini.LeggiChiave(chSamplesToAverage & i, 32)
            mBeginScale(i) = ini.LeggiChiave(chBeginScale & i, 0)
            mEndScale(i) = ini.LeggiChiave(chEndScale & i, 30000)
            Dim sing As Single
            ' Engineering limits are read as text and parsed with the invariant culture, so a dot
            ' is always the decimal separator. If parsing fails, TryParse leaves sing at 0.
            Single.TryParse(ini.LeggiChiave(chBeginScaleEng & i, "0"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sing)
            mBeginScaleEng(i) = sing
            Single.TryParse(ini.LeggiChiave(chEndScaleEng & i, "30000"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sing)
            mEndScaleEng(i) = sing
          Next

          ' Sezione is restored to the value captured on entry.
          .Sezione = sez
        End With
      End If
    End Sub
    Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)

      If Not ini Is Nothing Then
        With ini
          Dim sez As String = .Sezione

          ini.ScriviChiave(chSampleTime, mSampleTime)

          For i As Integer = 0 To AI_NUMBER - 1
            ini.ScriviChiave(chAI_TypeVoltage & i, mAI_TypeVoltage(i))
            ini.ScriviChiave(chSamplesToAverage & i, mSamplesToAverage(i))
            ini.ScriviChiave(chBeginScale & i, mBeginScale(i))
            ini.ScriviChiave(chEndScale & i, mEndScale(i))
            ' Formatting with the invariant culture mirrors the parsing in readFromIni, so values
            ' round-trip whatever the machine locale is.
            ini.ScriviChiave(chBeginScaleEng & i, mBeginScaleEng(i).ToString(Globalization.CultureInfo.InvariantCulture))
            ini.ScriviChiave(chEndScaleEng & i, mEndScaleEng(i).ToString(Globalization.CultureInfo.InvariantCulture))
          Next

          .Sezione = sez
        End With
      End If
    End Sub

    ''' <summary>
    ''' The base settings load first. The caller's section is saved, then restored after this
    ''' class's keys are read from the given section.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As Configurazione.INI, ByVal sezione As String)
      MyBase.Carica(ini, sezione)

      Dim sez As String = ini.Sezione
      ini.Sezione = sezione

      readFromIni(ini)

      ini.Sezione = sez
    End Sub

    ''' <summary>
    ''' This mirrors Carica: base keys are written first, then this class's keys go under sezione,
    ''' and the previous section is restored.
    ''' </summary>
    Public Overrides Sub Salva(ByVal ini As Configurazione.INI, ByVal sezione As String)
      MyBase.Salva(ini, sezione)

      Dim sez As String = ini.Sezione
      ini.Sezione = sezione

      writeToIni(ini)

      ini.Sezione = sez
    End Sub

  End Class

End Namespace
