Partial Public Class ClsCostanti
    Partial Public Class clsTws
        ''' <summary>Range of the flash words and of their update interval (minutes), for frmVarConf.</summary>
        Public NumVarFlash As clsParametri
        Public TimeUpdateFlash As clsParametri
    End Class
End Class
