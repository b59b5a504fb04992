Namespace [Operator]

    ''' <summary>
    ''' Operator mode of the TWS, row #58 of setup.txt (StratonProperties.OperatorMode accepts 0, 1
    ''' and 4). The control panel shows Manuale and ManAuto by name and any other value as Auto.
    ''' </summary>
    Public Enum OperatorMode As Integer
        Auto = 0
        Manuale = 1
        ManAuto = 4
    End Enum

End Namespace
