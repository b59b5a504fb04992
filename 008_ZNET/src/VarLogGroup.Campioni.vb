Imports Landador.Configurazione

''' <summary>
''' Members of the older configurator's log group that its log screen (frmVariabiliLog) edits: the samples the log
''' keeps and whether it is also written as CSV.
''' </summary>
Partial Public Class VarLogGroup
  Private Const chNumCampioni As String = "NumCampioni"
  Private Const chCSV As String = "CSV"
  Private mNumCampioni As Integer = 1000
  Private mCSV As Boolean = True

  Public Property NumCampioni() As Integer
    Get
      Return mNumCampioni
    End Get
    Set(ByVal Value As Integer)
      mNumCampioni = Value
    End Set
  End Property

  ''' <summary>
  ''' True when the log is also saved in CSV format.
  ''' </summary>
  Public Property CSV() As Boolean
    Get
      Return mCSV
    End Get
    Set(ByVal Value As Boolean)
      mCSV = Value
    End Set
  End Property

  ''' <summary>
  ''' Reads and writes these keys in the group's section, which the caller has selected.
  ''' </summary>
  Private Sub leggiCampioni(ByVal ini As INI)
    mNumCampioni = ini.LeggiChiave(chNumCampioni, 1000)
    mCSV = ini.LeggiChiave(chCSV, True)
  End Sub

  Private Sub scriviCampioni(ByVal ini As INI)
    ini.ScriviChiave(chNumCampioni, mNumCampioni)
    ini.ScriviChiave(chCSV, mCSV)
  End Sub
End Class
