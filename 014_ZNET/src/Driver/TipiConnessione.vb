Namespace Driver
''' <summary>
''' enummera i tipi di connessione base che il client può utilizzare
''' </summary>
Public Enum TipiConnessione
    ''' <summary>
    ''' No explicit values, so ConnTCP is 0, ConnUDP 1 and ConnCOM 2.
    ''' </summary>
    ConnTCP
    ConnUDP
    ConnCOM
End Enum
End Namespace
