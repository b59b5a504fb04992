' Chooses which aggregate to compute over values: minimum, maximum or average.
Namespace Variabili
    Public Enum TipoCalcolo
        Min
        Max
        Average
    End Enum
End Namespace
