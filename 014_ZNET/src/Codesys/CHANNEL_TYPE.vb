' Channel type enumeration whose first member is fixed at 0 and second follows as 1.
Namespace Codesys

    Public Enum CHANNEL_TYPE
        X = 0
        D
    End Enum
End Namespace
