''' <summary>
''' Constants of the TWS firmware: the bits of ProfilerFlags (the SDF section of IEC.INI), in the order
''' of frmTWS's profiler boxes after bit 0, the sampling times of the graphs.
''' </summary>
Public Class ConstTWS

    Public Enum Costante As Integer
        bScattoSalva = 1
        bBufferRete = 2
        bErrSocket = 3
        bEventiRete = 4
        bStatoPPP = 5
    End Enum

End Class
