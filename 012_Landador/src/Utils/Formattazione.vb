Namespace Utils

    ''' <summary>
    ''' Tipi di formato dei dati.
    ''' </summary>
    Public Class Formattazione

        ''' <summary>Tipo di un dato: digitale (un bit) o analogico (un valore numerico).</summary>
        Public Enum TipoDato
            Digitale
            Analogico
        End Enum

    End Class

End Namespace
