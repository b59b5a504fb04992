' Lists the four data area codes of the S7 namespace: DB, M, E, A.
Namespace S7
    Public Enum DataAreaType
        DB
        M
        E
        A
    End Enum
End Namespace
