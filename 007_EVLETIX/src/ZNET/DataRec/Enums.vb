Namespace ZNET.DataRec

    Public Enum PageTypes
        Digital
        Analog
    End Enum

    ''' <summary>
    ''' RTU, Serial and TCP are the names the data recorder's screens use for the same two values.
    ''' </summary>
    Public Enum ConnectionType
        ModbusRTU
        ModbusTCP
        RTU = ModbusRTU
        Serial = ModbusRTU
        TCP = ModbusTCP
    End Enum

    Public Enum Orientations
        Horizontal
        Vertical
    End Enum

    ''' <summary>
    ''' None is 0, so an unset AlarmTypes value means no alarm.
    ''' </summary>
    Public Enum AlarmTypes
        None
        HighHigh
        High
        Low
        LowLow
    End Enum

End Namespace
