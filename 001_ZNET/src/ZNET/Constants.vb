' Shared names, a file extension, the alarm database file name and fixed sizes used across the
' data recorder.
Namespace ZNET

Public Module Constants


#Region "CONSTANT"

    Public Const EXT_MDB As String = ".mdb"

    Public Const ALARM As String = "Alarm"
    Public Const ALARM_FILE As String = "Alarm.mdb"
    Public Const NUMPUNTI As Integer = 600

    Public Const DATA_TABLE_NAME As String = "DataTable"
    Public Const CHANNELxDATA_TABLE As Integer = 64
#End Region

End Module
End Namespace
