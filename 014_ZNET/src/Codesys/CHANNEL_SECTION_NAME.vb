' Channel section names, numbered 0 to 4 in declaration order.
Namespace Codesys

    Public Enum CHANNEL_SECTION_NAME
        BitInput
        BitOutput
        DIntOutput
        DIntInput
        Realinput
    End Enum
End Namespace
