Imports Landador.Configurazione

''' <summary>
''' The older configurator's flag of a logged variable, which its log screens (ctlGruppoVarLog, frmEditVarLog)
''' edit: a disabled variable keeps its place in the group and is not logged.
''' </summary>
Partial Public Class VarLog
  Private Const chEnabled As String = "Enabled"
  Private mEnabled As Boolean = True

  Public Property Enabled() As Boolean
    Get
      Return mEnabled
    End Get
    Set(ByVal Value As Boolean)
      mEnabled = Value
    End Set
  End Property
End Class
