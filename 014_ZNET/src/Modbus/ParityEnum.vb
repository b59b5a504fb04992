Namespace Modbus
''' <summary>
''' enummera il tipo di parità.
''' </summary>
Public Enum ParityEnum
    ''' <summary>
    ''' None is 0, so an unassigned ParityEnum value means no parity.
    ''' </summary>
    None = 0
    Odd = 1
    Even = 2
End Enum
End Namespace
