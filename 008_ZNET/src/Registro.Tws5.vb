Imports ZNET.Modbus

''' <summary>
''' Addressing of a module register in the variable notation of TWS5 gateways
''' ("z:&lt;module&gt;?&lt;area&gt;?&lt;kind digit + address&gt;?&lt;type&gt;", see Variable.NotazioneTWS5).
''' </summary>
Partial Public Class Registro

    ''' <summary>
    ''' Area and kind+address part of the TWS5 notation: holding register 1 gives "HREG?400001",
    ''' input status 7 with offset 64 gives "INP?100071".
    ''' </summary>
    Public ReadOnly Property TipoIndirizzoTws5(Optional ByVal offset As Integer = 0) As String
        Get
            Dim area As String = String.Empty
            Select Case Tipo
                Case TipoVariabiliModbus.modbusOutputCoil
                    area = "OUTP"
                Case TipoVariabiliModbus.modbusInputCoil
                    area = "INP"
                Case TipoVariabiliModbus.modbusInputRegister
                    area = "IREG"
                Case TipoVariabiliModbus.modbusOutputRegister
                    area = "HREG"
            End Select
            Return area & "?" & CInt(Tipo) & CStr(Indirizzo + offset).PadLeft(5, "0"c)
        End Get
    End Property

End Class

Namespace Variabili

    ''' <summary>Register kinds of a variable (Variable.TipoRegistro), valued as the Modbus kind digit.</summary>
    Public Enum RegistriUtility As Integer
        CoilStatus_0x = 0
        InputStatus_1x = 1
        InputReg_3x = 3
        HoldReg_4x = 4
    End Enum

End Namespace

''' <summary>Kind of an exported OPC variable (VarData.Type): coils or holding registers.</summary>
Partial Public Class OPCServerData

    Public Enum enVarType As Integer
        _Bits = TipoVariabiliModbus.modbusOutputCoil
        _Registers = TipoVariabiliModbus.modbusOutputRegister
    End Enum

End Class
