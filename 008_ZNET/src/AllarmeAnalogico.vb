' Holds the settings of one analog alarm and stores them in an INI object: a name, a variable
' name, an enable flag, a filter duration, lower and upper thresholds, and SMS, email and
' on-return delivery flags with a group number. ReadFromIni builds an instance from the section
' named by the prefix plus an index, and WriteToIni writes the same keys back. Clone makes an
' independent copy. Both INI methods switch the shared ini.Sezione to the alarm's own section and
' put the previous one back before leaving, so a caller looping over indexes keeps its own section
' selection.
Imports Landador.Configurazione

Public Class AllarmeAnalogico
#Region " Member variables "
  ''' <summary>
  ''' Joined with the index to form the section name, so index 3 gives "AllarmeAnalogico3".
  ''' </summary>
  Private Const sezAllarmeAnalogico As String = "AllarmeAnalogico"

  ''' <summary>
  ''' The name key is spelled "Name" here while AllarmeDigitale uses "Nome"; changing this text
  ''' would stop existing sections from being read.
  ''' </summary>
  Private Const chNome As String = "Name"
  Private Const chDescrizione As String = "Descrizione"
  Private Const chNomeVar As String = "NameVar"
  Private Const chEnabled As String = "Enabled"
  Private Const chDurataFiltro As String = "DurataFiltro"
  Private Const chSogliaInf As String = "SogliaInf"
  Private Const chSogliaSup As String = "SogliaSup"
  Private Const chInvioSMS As String = "InvioSMS"
  Private Const chInvioEmail As String = "InvioEmail"
  Private Const chInvioSuRientro As String = "InvioSuRientro"
  Private Const chInvioGruppo As String = "InvioGruppo"

  Private mNome As String = String.Empty
  Private mDescrizione As String = String.Empty
  Private mNomeVar As String = String.Empty
  Private mEnabled As Boolean = True
  Private mDurataFiltro As Integer = 0
  ''' <summary>
  ''' These defaults equal the fallback strings "10.0" and "90.0" in ReadFromIni, so a missing key
  ''' gives the same value as a fresh instance.
  ''' </summary>
  Private mSogliaInf As Single = 10.0F
  Private mSogliaSup As Single = 90.0F
  Private mInvioSMS As Boolean = False
  Private mInvioEmail As Boolean = False
  Private mInvioSuRientro As Boolean = False
  Private mInvioGruppo As Integer = 1
#End Region ' Member variables

#Region " Public properties "
  Public Property Nome() As String
    Get
      Return mNome
    End Get
    Set(ByVal Value As String)
      mNome = Value
    End Set
  End Property

  Public Property Descrizione() As String
    Get
      Return mDescrizione
    End Get
    Set(ByVal Value As String)
      mDescrizione = Value
    End Set
  End Property

  Public Property NomeVar() As String
    Get
      Return mNomeVar
    End Get
    Set(ByVal Value As String)
      mNomeVar = Value
    End Set
  End Property

  Public Property Enabled() As Boolean
    Get
      Return mEnabled
    End Get
    Set(ByVal Value As Boolean)
      mEnabled = Value
    End Set
  End Property

  Public Property DurataFiltro() As Integer
    Get
      Return mDurataFiltro
    End Get
    Set(ByVal Value As Integer)
      mDurataFiltro = Value
    End Set
  End Property

  Public Property SogliaInf() As Single
    Get
      Return mSogliaInf
    End Get
    Set(ByVal Value As Single)
      mSogliaInf = Value
    End Set
  End Property

  Public Property SogliaSup() As Single
    Get
      Return mSogliaSup
    End Get
    Set(ByVal Value As Single)
      mSogliaSup = Value
    End Set
  End Property

  Public Property InvioSMS() As Boolean
    Get
      Return mInvioSMS
    End Get
    Set(ByVal Value As Boolean)
      mInvioSMS = Value
    End Set
  End Property

  Public Property InvioEmail() As Boolean
    Get
      Return mInvioEmail
    End Get
    Set(ByVal Value As Boolean)
      mInvioEmail = Value
    End Set
  End Property

  Public Property InvioSuRientro() As Boolean
    Get
      Return mInvioSuRientro
    End Get
    Set(ByVal Value As Boolean)
      mInvioSuRientro = Value
    End Set
  End Property

  Public Property InvioGruppo() As Integer
    Get
      Return mInvioGruppo
    End Get
    Set(ByVal Value As Integer)
      ' Clamps to the range 1 to 8: 0 becomes 1, 12 becomes 8, and 5 is kept.
      If (Value < 1) Then Value = 1
      If (Value > 8) Then Value = 8
      mInvioGruppo = Value
    End Set
  End Property
#End Region ' Public properties

#Region " Public methods "
  ''' <summary>
  ''' Returns Nothing when ini is Nothing or when the section has no non-empty name key, so an empty
  ''' slot can be told apart from a configured alarm.
  ''' </summary>
  Public Shared Function ReadFromIni(ByVal ini As INI, ByVal index As Integer) As AllarmeAnalogico
    If (ini Is Nothing) Then Return Nothing

    Dim aa As New AllarmeAnalogico
    Dim oldSezione As String = ini.Sezione

    ini.Sezione = sezAllarmeAnalogico & index

    With aa
      .Nome = ini.LeggiChiave(chNome, String.Empty)
      ' An empty name marks the slot as unused, and the previous section is restored before this
      ' early exit as well.
      If (String.IsNullOrEmpty(.Nome)) Then
        ini.Sezione = oldSezione
        Return Nothing
      End If
      .Descrizione = ini.LeggiChiave(chDescrizione, String.Empty)
      .NomeVar = ini.LeggiChiave(chNomeVar, String.Empty)
      .Enabled = ini.LeggiChiave(chEnabled, True)
      .DurataFiltro = ini.LeggiChiave(chDurataFiltro, 0)
      ' Thresholds are kept as invariant-culture text, so "12.5" parses the same under any locale;
      ' text that is not a number makes Single.Parse throw.
      .SogliaInf = Single.Parse(ini.LeggiChiave(chSogliaInf, "10.0"), System.Globalization.CultureInfo.InvariantCulture)
      .SogliaSup = Single.Parse(ini.LeggiChiave(chSogliaSup, "90.0"), System.Globalization.CultureInfo.InvariantCulture)
      .InvioSMS = ini.LeggiChiave(chInvioSMS, False)
      .InvioEmail = ini.LeggiChiave(chInvioEmail, False)
      .InvioSuRientro = ini.LeggiChiave(chInvioSuRientro, False)
      ' The fallback 0 goes through the InvioGruppo setter and is stored as 1.
      .InvioGruppo = ini.LeggiChiave(chInvioGruppo, 0)
    End With

    ini.Sezione = oldSezione

    Return aa
  End Function

  ''' <summary>
  ''' Writes nothing when ini is Nothing or the name is empty, which matches ReadFromIni treating an
  ''' unnamed section as absent.
  ''' </summary>
  Public Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
    If (ini Is Nothing) Then Return
    ' Se questo nome è vuoto non lo salviamo
    If String.IsNullOrEmpty(mNome) Then Return

    Dim oldSezione As String = ini.Sezione

    ini.Sezione = sezAllarmeAnalogico & index

    ini.ScriviChiave(chNome, mNome)
    ini.ScriviChiave(chDescrizione, mDescrizione)
    ini.ScriviChiave(chNomeVar, mNomeVar)
    ini.ScriviChiave(chEnabled, mEnabled)
    ini.ScriviChiave(chDurataFiltro, mDurataFiltro)
    ' Written with the invariant culture so that ReadFromIni can parse the value back whatever the
    ' machine's locale.
    ini.ScriviChiave(chSogliaInf, mSogliaInf.ToString(System.Globalization.CultureInfo.InvariantCulture))
    ini.ScriviChiave(chSogliaSup, mSogliaSup.ToString(System.Globalization.CultureInfo.InvariantCulture))
    ini.ScriviChiave(chInvioSMS, mInvioSMS)
    ini.ScriviChiave(chInvioEmail, mInvioEmail)
    ini.ScriviChiave(chInvioSuRientro, mInvioSuRientro)
    ini.ScriviChiave(chInvioGruppo, mInvioGruppo)

    ini.Sezione = oldSezione
  End Sub

  ''' <summary>
  ''' Copies every field through the public setters. Strings are immutable, so the copy shares
  ''' nothing changeable with the original.
  ''' </summary>
  Public Function Clone() As AllarmeAnalogico
    Dim aa As New AllarmeAnalogico
    aa.Nome = mNome
    aa.Descrizione = mDescrizione
    aa.NomeVar = mNomeVar
    aa.Enabled = mEnabled
    aa.DurataFiltro = mDurataFiltro
    aa.SogliaInf = mSogliaInf
    aa.SogliaSup = mSogliaSup
    aa.InvioSMS = mInvioSMS
    aa.InvioEmail = mInvioEmail
    aa.InvioSuRientro = mInvioSuRientro
    aa.InvioGruppo = mInvioGruppo
    Return aa
  End Function
#End Region
End Class
