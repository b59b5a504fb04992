' Serializable module protocol kind, with Modbus as 0 and IIC as 1.
Namespace Moduli

    <Serializable()> _
    Public Enum TipoProtocollo
        Modbus = 0
        IIC = 1
    End Enum
End Namespace
