''' <summary>
''' XML-serializable holder for AlarmControl's checkbox states and column widths.
''' </summary>
Public Class AlarmsSettings
    Public cbStartChecked As Boolean
    Public cbEndChecked As Boolean
    Public Colonna0Width As Integer
    Public Colonna1Width As Integer
    Public Colonna2Width As Integer
End Class
