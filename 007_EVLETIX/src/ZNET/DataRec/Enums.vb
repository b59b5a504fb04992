Namespace ZNET.DataRec

    Public Enum PageTypes
        Digital
        Analog
    End Enum

    Public Enum ConnectionType
        ModbusRTU
        ModbusTCP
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
