' Channel mode enumeration with two members, numbered 0 and 1 in declaration order.
Namespace Codesys

    Public Enum CHANNEL_MODE
        Q
        I
    End Enum
End Namespace
