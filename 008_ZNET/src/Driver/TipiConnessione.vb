' Lists the three connection kinds: TCP, UDP or COM port.
Namespace Driver
    Public Enum TipiConnessione
        ConnTCP
        ConnUDP
        ConnCOM
    End Enum

End Namespace
