' Declares a variable's source kind and whether it is output, input or both.
Namespace Variabili
    Public Enum VariableType
        Modules
        PLC
        S7
        Telecontrollo
    End Enum

    Public Enum TypeIO
        Out
        [In]
        InOut
    End Enum
End Namespace
