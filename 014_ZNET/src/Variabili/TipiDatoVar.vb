' Variable data types with explicit values 0 to 7; Long is bracketed because it is a keyword.
Namespace Variabili
    Public Enum TipiDatoVar
        Bit = 0
        Unsigned = 1
        Signed = 2
        [Long] = 3
        Float = 4
        ArrayInt = 5
        ArrayLong = 6
        ArrayFloat = 7
    End Enum
End Namespace
