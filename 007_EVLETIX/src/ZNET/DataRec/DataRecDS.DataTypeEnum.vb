Namespace ZNET.DataRec
Partial Public Class DataRecDS

    ''' <summary>
    ''' IDs of the DataType rows that a calculated channel takes (DatiVuoto.xml: 0 DIGIT, 4 REAL).
    ''' </summary>
    Public Enum DataTypeEnum
        digitale = 0
        numerico = 4
    End Enum

End Class
End Namespace
