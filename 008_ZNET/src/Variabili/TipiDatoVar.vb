Namespace Variabili
    ''' <summary>
    ''' Order differs from Modbus TipoDiDati: UDINT is 4 here, 6 there.
    ''' </summary>
    Public Enum TipiDatoVar
        [BOOL]
        [INT]
        [UINT]
        [DINT]
        [UDINT]
        [REAL]
        [USINT]
        [STRING]

        'Altri tipi di dato
        SINT
        TIME
        LREAL
        LINT
        ULINT

        'Tipi array della versione precedente (frmUSERpre): ElementiArray elementi dello stesso tipo
        ArrayInt
        ArrayFloat
        ArrayByte
    End Enum
End Namespace
