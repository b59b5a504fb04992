Namespace Codesys
    Public Enum CHANNEL_MODE
        Q 'Output
        I 'Input
    End Enum

End Namespace
