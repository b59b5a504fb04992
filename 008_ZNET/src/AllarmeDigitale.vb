' Holds the settings of one digital alarm and stores them in an INI object: a name, a variable
' name, a bit number, a negation flag, an enable flag, a filter duration, and SMS, email and
' on-return delivery flags with a group number. ReadFromIni fills an instance from the section
' formed by the prefix plus an index, WriteToIni writes the same keys back, and Clone copies it.
' Each INI method saves ini.Sezione, selects its own section, and restores the saved one before
' returning.
Imports Landador.Configurazione

Public Class AllarmeDigitale
#Region " Constants "
  ''' <summary>
  ''' Matches a whole name of 1 to 32 word characters in the .NET sense, so "Pompa_1" matches while
  ''' "Pompa 1" or a 33-character name does not.
  ''' </summary>
  Public Const PatternNome As String = "^(\w{1,32})$"
#End Region ' Constants

#Region " Member variables "
  ''' <summary>
  ''' Joined with the index, so index 0 reads and writes the section "AllarmeDigitale0".
  ''' </summary>
  Private Const sezAllarmeDigitale As String = "AllarmeDigitale"

  ''' <summary>
  ''' The name key here is "Nome", unlike the "Name" key used by AllarmeAnalogico, so the two kinds
  ''' of section are written differently.
  ''' </summary>
  Private Const chNome As String = "Nome"
  Private Const chDescrizione As String = "Descrizione"
  Private Const chNomeVar As String = "NameVar"
  Private Const chBit As String = "Bit"
  Private Const chNegato As String = "Negato"
  Private Const chEnabled As String = "Enabled"
  Private Const chDurataFiltro As String = "DurataFiltro"
  Private Const chInvioSMS As String = "InvioSMS"
  Private Const chInvioEmail As String = "InvioEmail"
  Private Const chInvioSuRientro As String = "InvioSuRientro"
  Private Const chInvioGruppo As String = "InvioGruppo"

  Private mNome As String = String.Empty
  Private mDescrizione As String = String.Empty
  Private mNomeVar As String = String.Empty
  Private mBit As Integer = 0
  Private mNegato As Boolean = False
  Private mEnabled As Boolean = True
  Private mDurataFiltro As Integer = 0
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

  Public Property Bit() As Integer
    Get
      Return mBit
    End Get
    Set(ByVal Value As Integer)
      mBit = Value
    End Set
  End Property

  Public Property Negato() As Boolean
    Get
      Return mNegato
    End Get
    Set(ByVal Value As Boolean)
      mNegato = Value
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
      ' Clamps to 1 to 8: -3 becomes 1, 9 becomes 8.
      If (Value < 1) Then Value = 1
      If (Value > 8) Then Value = 8
      mInvioGruppo = Value
    End Set
  End Property
#End Region ' Public properties

#Region " Public methods "
  ''' <summary>
  ''' Returns Nothing for a missing ini or for a section whose name key is missing or empty.
  ''' Otherwise every other key falls back to the same default as a new instance, except the group,
  ''' which is clamped.
  ''' </summary>
  Public Shared Function ReadFromIni(ByVal ini As INI, ByVal index As Integer) As AllarmeDigitale
    If (ini Is Nothing) Then Return Nothing

    Dim ad As New AllarmeDigitale
    Dim oldSezione As String = ini.Sezione

    ini.Sezione = sezAllarmeDigitale & index

    With ad
      .Nome = ini.LeggiChiave(chNome, String.Empty)
      ' Restores the caller's section before returning Nothing, so an empty slot leaves the ini as
      ' it was found.
      If (String.IsNullOrEmpty(.Nome)) Then
        ini.Sezione = oldSezione
        Return Nothing
      End If
      .Descrizione = ini.LeggiChiave(chDescrizione, String.Empty)
      .NomeVar = ini.LeggiChiave(chNomeVar, String.Empty)
      .Bit = ini.LeggiChiave(chBit, 0)
      .Negato = ini.LeggiChiave(chNegato, False)
      .Enabled = ini.LeggiChiave(chEnabled, True)
      .DurataFiltro = ini.LeggiChiave(chDurataFiltro, 0)
      .InvioSMS = ini.LeggiChiave(chInvioSMS, False)
      .InvioEmail = ini.LeggiChiave(chInvioEmail, False)
      .InvioSuRientro = ini.LeggiChiave(chInvioSuRientro, False)
      ' The fallback 0 is clamped by the setter to 1, the same as the field's default.
      .InvioGruppo = ini.LeggiChiave(chInvioGruppo, 0)
    End With

    ' Must run on every successful path, because callers share the one ini object and its current
    ' section.
    ini.Sezione = oldSezione

    Return ad
  End Function

  ''' <summary>
  ''' Skips unnamed alarms, the mirror of ReadFromIni returning Nothing for them.
  ''' </summary>
  Public Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
    If (ini Is Nothing) Then Return
    ' Se questo nome è vuoto non lo salviamo
    If String.IsNullOrEmpty(mNome) Then Return

    Dim oldSezione As String = ini.Sezione

    ini.Sezione = sezAllarmeDigitale & index

    ini.ScriviChiave(chNome, mNome)
    ini.ScriviChiave(chDescrizione, mDescrizione)
    ini.ScriviChiave(chNomeVar, mNomeVar)
    ini.ScriviChiave(chBit, mBit)
    ini.ScriviChiave(chNegato, mNegato)
    ini.ScriviChiave(chEnabled, mEnabled)
    ini.ScriviChiave(chDurataFiltro, mDurataFiltro)
    ini.ScriviChiave(chInvioSMS, mInvioSMS)
    ini.ScriviChiave(chInvioEmail, mInvioEmail)
    ini.ScriviChiave(chInvioSuRientro, mInvioSuRientro)
    ini.ScriviChiave(chInvioGruppo, mInvioGruppo)

    ini.Sezione = oldSezione
  End Sub

  ''' <summary>
  ''' Copies every field through the setters, so the result can be edited without changing the
  ''' original.
  ''' </summary>
  Public Function Clone() As AllarmeDigitale
    Dim ad As New AllarmeDigitale
    ad.Nome = mNome
    ad.Descrizione = mDescrizione
    ad.NomeVar = mNomeVar
    ad.Bit = mBit
    ad.Negato = mNegato
    ad.Enabled = mEnabled
    ad.DurataFiltro = mDurataFiltro
    ad.InvioSMS = mInvioSMS
    ad.InvioEmail = mInvioEmail
    ad.InvioSuRientro = mInvioSuRientro
    ad.InvioGruppo = mInvioGruppo
    Return ad
  End Function
#End Region ' Public methods
End Class
