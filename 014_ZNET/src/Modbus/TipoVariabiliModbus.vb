' Serializable Modbus variable kinds with explicit values 0, 1, 3 and 4, so no member takes value
' 2.
Namespace Modbus
    <Serializable()> _
    Public Enum TipoVariabiliModbus
        modbusInputRegister = 3
        modbusOutputCoil = 0
        modbusInputCoil = 1
        modbusOutputRegister = 4

    End Enum
End Namespace
