' Register kinds stored as Integer, numbered 0 through 3 starting from HREG.
Namespace Codesys

    Public Enum RegType As Integer
        HREG = 0
        HREG_DOUBLE
        IREG
        IREG_DOUBLE
    End Enum
End Namespace
