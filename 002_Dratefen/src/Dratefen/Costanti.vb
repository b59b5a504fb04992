' Holds string constants for a double quote and a quote-semicolon-quote separator.
Namespace Dratefen
Public Class Costanti

    Public Const DOPPI_APICI = """"
    Public Const APICI_SEP_APICI = """;"""

End Class
End Namespace
