' Declares the channel type codes and eight section names pairing Bit, Int, DInt or Real with
' input or output.
Namespace Codesys
    Public Enum CHANNEL_TYPE
        X
        W
        D
    End Enum

    Public Enum CHANNEL_SECTION_NAME
        BitInput
        BitOutput
        IntInput
        IntOutput
        DIntInput
        DIntOutput
        RealInput
        RealOutput
    End Enum

End Namespace
