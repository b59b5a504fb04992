''' <summary>
''' Six text fields that ToString joins with semicolons, each wrapped in double quotes. With NAME
''' "A" and the rest empty it gives "A";"";"";"";"";"".
''' </summary>
Public Class ShmCSV

#Region " Variabili "

    Public NAME As String = String.Empty
    Public OFFSET As String = String.Empty
    Public SIZE As String = String.Empty
    Public FORMAT As String = String.Empty
    Public MODE As String = String.Empty
    Public ERROR_REPORT As String = String.Empty

#End Region

#Region " Metodi "

    Public Overrides Function ToString() As String
        Return """" & NAME & """;""" & OFFSET & """;""" & SIZE & """;""" & FORMAT & """;""" & MODE & """;""" & ERROR_REPORT & """"
    End Function

#End Region

End Class
