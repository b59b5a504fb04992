Imports System
Imports Landador.Utils
Imports ADODB
Imports ZNET.Modbus

Namespace ZNET.Modbus

#Region " Costanti "
	Public Enum ParityEnum
		None
		Odd
		Even
	End Enum
	Public Enum Protocollo
		ModbusRTU
		ModbusTCP
		' Names the Modbus frame builder (DriverModbus) uses for the same two protocols.
		ModbusSeriale = ModbusRTU
		ModbusTCPIP = ModbusTCP
	End Enum

    Public Enum TipoDiDati
        eDIGIT
        eUINT
        eINT
        eLONG
        eSINGLE
        ' Names DriverModbus uses for the 32-bit kinds (the DataType table calls them DINT and REAL).
        eDINT = eLONG
        eREAL = eSINGLE
    End Enum

    ''' <summary>
    ''' Values are not consecutive and 2 is unused, so any stored numbers depend on these exact
    ''' values.
    ''' </summary>
    Public Enum TipoVariabiliModbus
        modbusOutputCoil = 0          'Coil            1x 
        modbusInputCoil = 1           'Input status    0x
        modbusInputRegister = 3       'Input registers 3x eremo non protetto
        modbusOutputRegister = 4      'Output registers 4x   eremo protetto
        ' Names DriverModbus uses for the same four kinds.
        eOutputCoil = modbusOutputCoil
        eInputCoil = modbusInputCoil
        eInputRegister = modbusInputRegister
        eOutputRegister = modbusOutputRegister
    End Enum
#End Region


End Namespace
