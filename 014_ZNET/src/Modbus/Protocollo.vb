' Protocol choice with explicit values: ModbusRTU is 0 and ModbusTCP is 1.
Namespace Modbus

    Public Enum Protocollo
        ModbusRTU = 0
        ModbusTCP = 1
    End Enum
End Namespace
