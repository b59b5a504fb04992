' Models a module with four digital inputs, four digital outputs and a block of GPS registers, all
' laid out as Registri indices 0..19 by NReg. DI reads and DO reads or writes pass through checkDI
' or checkDO, which accept indices 0..3. The digital-I/O mode and security settings are plain
' fields: they are persisted by Carica and Salva through readFromIni and writeToIni, and rendered
' as text rows by DigioConfTxt. The shared functions map an ID string to integer profile codes.
Imports System.Collections.Generic

Imports System.Xml.Serialization

Imports Landador
Imports Landador.Utils
Imports Landador.Utils.Convert
Imports ZNET.TestiNs


Namespace Moduli
  Public Class Z_PASS2S_IO
    Inherits Modulo

    ''' <summary>
    ''' The constructor fills this with DI_NUMBER (four) False entries. It is exposed through
    ''' ToWrite and kept out of XML serialization.
    ''' </summary>
    Private mToWrite As New List(Of Boolean)

#Region " REGISTERS "

    ''' <summary>
    ''' The explicit values equal Registri indices. DI can therefore index Registri with the channel
    ''' directly, and DO adds the channel to DO_01.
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
      GPS_UTC = 8
      GPS_LATI = 9
      GPS_LONGI = 10
      GPS_HDOP = 11
      GPS_ALTI = 12
      GPS_FIX = 13
      GPS_COG = 14
      GPS_SPKM = 15
      GPS_SPKN = 16
      GPS_DATE = 17
      GPS_NSAT = 18
      GPS_ERROR = 19
    End Enum

#End Region

#Region "CONFIGURATION"

    ''' <summary>
    ''' These initial values are the same fallbacks passed to LeggiChiave in readFromIni.
    ''' </summary>
    Private mSettingInput1 As Integer = 2
    Private mSettingOutput1 As Integer = 12
    Private mSettingInput2 As Integer = 0
    Private mSettingOutput2 As Integer = 10
    Private mSettingInOut1 As Integer = 0
    Private mSettingInOut2 As Integer = 10
    Private mSettingSicurezza As Integer = 1
    Public Const DI_NUMBER As Integer = 4
    Public Const DO_NUMBER As Integer = 4

    Private Const chSettingInput1 As String = "SettingInput1"
    Private Const chSettingInput2 As String = "SettingInput2"
    Private Const chSettingOutput1 As String = "SettingOutput1"
    Private Const chSettingOutput2 As String = "SettingOutput2"
    Private Const chSettingInOut1 As String = "SettingInOut1"
    Private Const chSettingInOut2 As String = "SettingInOut2"
    Private Const chSettingSicurezza As String = "SettingSicurezza"

    Public Property SettingInput1() As Integer
      Get
        Return mSettingInput1
      End Get
      Set(ByVal value As Integer)
        mSettingInput1 = value
      End Set
    End Property
    Public Property SettingOutput1() As Integer
      Get
        Return mSettingOutput1
      End Get
      Set(ByVal value As Integer)
        mSettingOutput1 = value
      End Set
    End Property
    Public Property SettingInput2() As Integer
      Get
        Return mSettingInput2
      End Get
      Set(ByVal value As Integer)
        mSettingInput2 = value
      End Set
    End Property
    Public Property SettingOutput2() As Integer
      Get
        Return mSettingOutput2
      End Get
      Set(ByVal value As Integer)
        mSettingOutput2 = value
      End Set
    End Property
    Public Property SettingInOut1() As Integer
      Get
        Return mSettingInOut1
      End Get
      Set(ByVal value As Integer)
        mSettingInOut1 = value
      End Set
    End Property
    Public Property SettingInOut2() As Integer
      Get
        Return mSettingInOut2
      End Get
      Set(ByVal value As Integer)
        mSettingInOut2 = value
      End Set
    End Property
    Public Property SettingSicurezza() As Integer
      Get
        Return mSettingSicurezza
      End Get
      Set(ByVal value As Integer)
        ' Values outside 1..4 are replaced by 1, so both 0 and 5 are stored as 1.
        If (value < 1) OrElse (value > 4) Then value = 1
        mSettingSicurezza = value
      End Set
    End Property

    Public ReadOnly Property DigioConfTxt() As String
      Get
        Return getDigioConfTxt()
      End Get
    End Property

    Private Function getDigioConfTxt() As String
      ' Eight rows are built, each from a value and a label, in #00..#07 order. The revision row
      ' is always 0.
      Return String.Empty & _
        StratonProperties.FormatRow("0", "#00 - Revision") & _
        StratonProperties.FormatRow(mSettingInput1.ToString(), "#01 - DIGIO1 Mode") & _
        StratonProperties.FormatRow(mSettingOutput1.ToString(), "#02 - DIGIO2 Mode") & _
        StratonProperties.FormatRow(mSettingInput2.ToString(), "#03 - DIGIO3 Mode") & _
        StratonProperties.FormatRow(mSettingOutput2.ToString(), "#04 - DIGIO4 Mode") & _
        StratonProperties.FormatRow(mSettingInOut1.ToString(), "#05 - DIGIO5 Mode") & _
        StratonProperties.FormatRow(mSettingInOut2.ToString(), "#06 - DIGIO6 Mode") & _
        StratonProperties.FormatRow(mSettingSicurezza.ToString(), "#07 - Security Level [1..4]")
    End Function

#End Region

    ''' <summary>
    ''' Only the ToWrite flags are initialised here. The settings keep their field initialisers.
    ''' </summary>
    Public Sub New()
      'inizializza la lista dei check
      Dim i As Integer
      For i = 0 To DI_NUMBER - 1
        mToWrite.Add(False)
      Next
    End Sub

    ''' <summary>
    ''' The status register is fixed at 10 and the baud rate at 9600. The IndirizzoReg and BaudRate
    ''' setters ignore assigned values.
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

    Private Sub checkDI(ByVal i As Integer)

      ' A local bound of 4 gives the accepted range 0..3, the same as DI_NUMBER.
      Dim NumDigIn As Integer = 4

      If (i < 0) OrElse (i > NumDigIn - 1) Then
        Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
      End If

    End Sub

    Private Sub checkDO(ByVal i As Integer)

      Dim NumDigOut As Integer = 4

      If (i < 0) OrElse (i > NumDigOut - 1) Then
        Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
      End If
    End Sub

    'lettura e scrittura dei digitali
    Default Public ReadOnly Property DI(ByVal i As Integer) As Boolean
      Get
        checkDI(i)
        ' Since DI_01..DI_04 are 0..3, the channel index is used as the register index directly,
        ' reading element 0.
        Return Registri(i)(0)
      End Get
    End Property

    Public Property [DO](ByVal i As Integer) As Boolean
      Get
        checkDO(i)
        ' The register is DO_01 + i, so i=2 gives index 6, which is DO_03.
        Return Registri(Nreg.DO_01 + i)(0)
      End Get
      Set(ByVal value As Boolean)
        checkDO(i)
        ' The setter replaces the whole register value with 1 or 0, while the getter reads element
        ' 0.
        If value Then
          Registri(Nreg.DO_01 + i).Valore = &H1US
        Else
          Registri(Nreg.DO_01 + i).Valore = &H0US
        End If
      End Set
    End Property


    'carico e salvo la configurazione
    Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)

      ' A Nothing ini is skipped. Each key falls back to the field's initial value when it is
      ' absent.
      If Not ini Is Nothing Then
        With ini
          Dim sez As String = .Sezione

          mSettingInput1 = ini.LeggiChiave(chSettingInput1, 2)
          mSettingOutput1 = ini.LeggiChiave(chSettingOutput1, 12)
          mSettingInput2 = ini.LeggiChiave(chSettingInput2, 0)
          mSettingOutput2 = ini.LeggiChiave(chSettingOutput2, 10)
          mSettingInOut1 = ini.LeggiChiave(chSettingInOut1, 0)
          mSettingInOut2 = ini.LeggiChiave(chSettingInOut2, 10)
          mSettingSicurezza = ini.LeggiChiave(chSettingSicurezza, 1)

          .Sezione = sez
        End With
      End If
    End Sub
    Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)

      If Not ini Is Nothing Then
        With ini
          Dim sez As String = .Sezione

          ini.ScriviChiave(chSettingInput1, mSettingInput1)
          ini.ScriviChiave(chSettingOutput1, mSettingOutput1)
          ini.ScriviChiave(chSettingInput2, mSettingInput2)
          ini.ScriviChiave(chSettingOutput2, mSettingOutput2)
          ini.ScriviChiave(chSettingInOut1, mSettingInOut1)
          ini.ScriviChiave(chSettingInOut2, mSettingInOut2)
          ini.ScriviChiave(chSettingSicurezza, mSettingSicurezza)

          .Sezione = sez
        End With
      End If
    End Sub

    ''' <summary>
    ''' After the base load, Sezione is switched to sezione and left there when the method returns.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As Configurazione.INI, ByVal sezione As String)
      MyBase.Carica(ini, sezione)

      ini.Sezione = sezione
      readFromIni(ini)
    End Sub

    ''' <summary>
    ''' Like Carica, this leaves ini.Sezione set to sezione after writing the keys.
    ''' </summary>
    Public Overrides Sub Salva(ByVal ini As Configurazione.INI, ByVal sezione As String)
      MyBase.Salva(ini, sezione)

      ini.Sezione = sezione
      writeToIni(ini)
    End Sub

    ''' <summary>
    ''' The four DO names and the literal GPS_LAT map to 1, and the other GPS literals map to 2..11.
    ''' Any unmatched ID, including the DI names, returns 0.
    ''' </summary>
    Public Shared Function GetProfileType(ByVal ID As String) As Integer
      Select Case ID
        Case Z_PASS2S_IO.NReg.DO_01.ToString, _
             Z_PASS2S_IO.NReg.DO_02.ToString, _
             Z_PASS2S_IO.NReg.DO_03.ToString, _
             Z_PASS2S_IO.NReg.DO_04.ToString, _
             "GPS_LAT"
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

      Return 0
    End Function
    ''' <summary>
    ''' Each DI or DO name maps to its channel position 0..3. Unmatched IDs return 0, the same code
    ''' as channel 1.
    ''' </summary>
    Public Shared Function GetProfileIndex(ByVal ID As String) As Integer
      Select Case ID
        Case Z_PASS2S_IO.NReg.DO_01.ToString, Z_PASS2S_IO.NReg.DI_01.ToString
          Return 0
        Case Z_PASS2S_IO.NReg.DO_02.ToString, Z_PASS2S_IO.NReg.DI_02.ToString
          Return 1
        Case Z_PASS2S_IO.NReg.DO_03.ToString, Z_PASS2S_IO.NReg.DI_03.ToString
          Return 2
        Case Z_PASS2S_IO.NReg.DO_04.ToString, Z_PASS2S_IO.NReg.DI_04.ToString
          Return 3
      End Select
      Return 0
    End Function
  End Class

End Namespace
