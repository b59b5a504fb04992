''' <summary>
''' Holds the trend view's saved settings: list column widths, display flags, and three nested
''' objects that are created with it. One holds pen colours and channel selections, one a start/end
''' date window and one a start date with scale.
''' </summary>
Public Class Impostazioni

    Public lvErroriColumnsWidths() As Integer
    Public ImpPenne As New ImpostazioniPenne
    Public ImpOrarioLC As New ImpostazioniOrarioLC
    Public ImpOrarioIST As New ImpostazioniOrarioIST
    Public LineaContinuaSelezionata As Boolean
    Public ValoriNormalizzati As Integer
    Public Orientamento As Boolean

End Class

Public Class ImpostazioniPenne
    Public ColoriPenne() As Integer
    Public PenneCheckedAnalog() As Boolean
    Public PenneCheckedDigital() As Boolean
    Public CanaliSelezionatiAnalog() As Integer
    Public CanaliSelezionatiDigital() As Integer
    Public AnalogChecked As Boolean
End Class

Public Class ImpostazioniOrarioLC
    Public DataIniziale As Date
    Public DataFinale As Date
    Public Intervallo As Integer
End Class

Public Class ImpostazioniOrarioIST
    Public DataIniziale As Date
    Public Scala As Integer
    Public Intervallo As Integer
End Class
