Namespace Modbus

    ''' <summary>
    ''' Parità della linea seriale Modbus RTU, con i valori del registro di parità dei moduli:
    ''' 0 = nessuna, 1 = pari, 2 = dispari.
    ''' </summary>
    Public Enum ModbusParity
        Nessuna = 0
        Pari = 1
        Dispari = 2
    End Enum

End Namespace
