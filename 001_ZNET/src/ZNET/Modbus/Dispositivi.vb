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
	End Enum

    Public Enum TipoDiDati
        eDIGIT
        eUINT
        eINT
        eLONG
        eSINGLE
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
    End Enum
#End Region


End Namespace
