' Implicit values run from Selezione = 0 to Min = 14, so reordering members changes each value.
Namespace ZNET
Public Enum GridPenneColumns
    Selezione
    Checked
    Colore
    Axis2
    Canale
    Range
    ValoreZero
    UdM
    Descrizione
    CursorValue
    ValoreIniziale
    ValoreFinale
    Average
    Max
    Min
End Enum
End Namespace
