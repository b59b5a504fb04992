' Holds the settings of one logged variable and moves them to and from an INI file. ReadFromIni
' and WriteToIni work in whatever section the INI is already set to. Every key is the caller's
' prefix joined to one of the key constants, so many variables can share one section.
Imports Landador
Imports Landador.Configurazione

Partial Public Class VarLog
  ''' <summary>
  ''' Key suffixes joined to the caller's prefix. For example, prefix "0_" with chNome gives the key
  ''' "0_Name".
  ''' </summary>
  Private Const chNome As String = "Name"
  Private Const chDesc As String = "Desc"
  Private Const chNomeVar As String = "NameVar"
  Private Const chUdM As String = "UdM"
  Private Const chIsValueOnError As String = "IsValueOnError"
  Private Const chValueOnError As String = "ValueOnError"
  '#############################################################################
  Private mNome As String = String.Empty
  Private mDescrizione As String = String.Empty
  Private mNomeVar As String = String.Empty
  Private mUdM As String = String.Empty
  Private mIsValueOnError As Boolean
  Private mValueOnError As String = String.Empty
  '#############################################################################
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
  Public Property UdM() As String
    Get
      Return mUdM
    End Get
    Set(ByVal Value As String)
      mUdM = Value
    End Set
  End Property
  Public Property IsValueOnError() As Boolean
    Get
      Return mIsValueOnError
    End Get
    Set(ByVal Value As Boolean)
      mIsValueOnError = Value
    End Set
  End Property
  Public Property ValueOnError() As String
    Get
      Return mValueOnError
    End Get
    Set(ByVal Value As String)
      mValueOnError = Value
    End Set

  End Property

  '#############################################################################
  Public Sub ReadFromIni(ByVal ini As INI, ByVal pre As String)
    ' Missing keys fall back to these defaults: empty strings, False for IsValueOnError and True
    ' for Enabled.
    mNome = ini.LeggiChiave(pre & chNome, String.Empty)
    mDescrizione = ini.LeggiChiave(pre & chDesc, String.Empty)
    mNomeVar = ini.LeggiChiave(pre & chNomeVar, String.Empty)
    mUdM = ini.LeggiChiave(pre & chUdM, String.Empty)
    mIsValueOnError = ini.LeggiChiave(pre & chIsValueOnError, False)
    mValueOnError = ini.LeggiChiave(pre & chValueOnError, String.Empty)
    ' Enabled is read and written together with the other keys, so it persists with them even
    ' though its field is declared elsewhere in the class.
    mEnabled = ini.LeggiChiave(pre & chEnabled, True)
  End Sub

  Public Sub WriteToIni(ByVal ini As INI, ByVal pre As String)
    ' A variable with an empty Nome writes no keys at all. VarLogGroup.ReadFromIni drops entries
    ' whose Nome reads back empty, so such a variable disappears on the next load.
    If (mNome <> String.Empty) Then
      ini.ScriviChiave(pre & chNome, mNome)
      ini.ScriviChiave(pre & chDesc, mDescrizione)
      ini.ScriviChiave(pre & chNomeVar, mNomeVar)
      ini.ScriviChiave(pre & chUdM, mUdM)
      ini.ScriviChiave(pre & chIsValueOnError, mIsValueOnError)
      ini.ScriviChiave(pre & chValueOnError, mValueOnError)
      ini.ScriviChiave(pre & chEnabled, mEnabled)
    End If
  End Sub

  Public Function Clone() As VarLog
    ' Builds a new instance through the public setters and copies all seven values, Enabled
    ' included. The result shares no list or object state with the source.
    Return New VarLog With
      {.Nome = mNome,
      .Descrizione = mDescrizione,
      .NomeVar = mNomeVar,
      .UdM = mUdM,
      .IsValueOnError = mIsValueOnError,
      .ValueOnError = mValueOnError,
      .Enabled = mEnabled}
  End Function
End Class
