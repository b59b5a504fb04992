' Normalization kinds; Nessuna is 0, so an unset field of this type defaults to it.
Namespace ZNET
Public Enum TipoNormalizzazione
    Nessuna
    MaxMin
    FondoScala
    ZeroCentrale
End Enum

End Namespace
