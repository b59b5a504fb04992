' Parity options None, Odd and Even, declared apart from System.IO.Ports.Parity.
Imports System.IO.Ports
Namespace Modbus
    Public Enum ParityEnum
        None
        Odd
        Even
    End Enum
End Namespace
