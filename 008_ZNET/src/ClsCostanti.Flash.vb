Partial Public Class ClsCostanti
    Public StrPPPDisconnect As String
    Public StrPPPInit As String

    Partial Public Class clsTws
        ''' <summary>Range of the flash words and of their update interval (minutes), for frmVarConf.</summary>
        Public NumVarFlash As clsParametri
        Public TimeUpdateFlash As clsParametri
        Public ProfilerFlags As Integer
    End Class
End Class
