Imports ZNET.Variabili

Namespace Modbus
    Partial Public Module DriverModbus

#Region "Tipi di dato e di registro"

        ''' <summary>
        ''' Data type of a variable in the Modbus OPC server configuration (VarData.DataType):
        ''' DISCRETE_INPUT for bits, then the register types by size and sign.
        ''' </summary>
        Public Enum TipiDatoModbus As Integer
            DISCRETE_INPUT = 0
            [SHORT] = 1
            [USHORT] = 2
            [LONG] = 3
            [ULONG] = 4
            FLOAT = 5
            [DOUBLE] = 6
            [STRING] = 7
        End Enum

        ''' <summary>
        ''' Modbus data type of a project variable of the given type. The 8-bit types travel in one
        ''' register like the 16-bit ones; TIME is an unsigned 32-bit count.
        ''' </summary>
        Public Function TipiDatoVar2TipoDatiModbus(ByVal tipo As TipiDatoVar) As TipiDatoModbus
            Select Case tipo
                Case TipiDatoVar.BOOL
                    Return TipiDatoModbus.DISCRETE_INPUT
                Case TipiDatoVar.INT, TipiDatoVar.SINT
                    Return TipiDatoModbus.SHORT
                Case TipiDatoVar.UINT, TipiDatoVar.USINT
                    Return TipiDatoModbus.USHORT
                Case TipiDatoVar.DINT, TipiDatoVar.LINT
                    Return TipiDatoModbus.LONG
                Case TipiDatoVar.UDINT, TipiDatoVar.TIME, TipiDatoVar.ULINT
                    Return TipiDatoModbus.ULONG
                Case TipiDatoVar.REAL
                    Return TipiDatoModbus.FLOAT
                Case TipiDatoVar.LREAL
                    Return TipiDatoModbus.DOUBLE
                Case Else
                    Return TipiDatoModbus.STRING
            End Select
        End Function

        ''' <summary>
        ''' Register kind shown at position <paramref name="index"/> of the register-type lists
        ''' (table ModbusType: coil, input status, input register, holding register).
        ''' </summary>
        Public Function IndexToTipoVarModbus(ByVal index As Integer) As TipoVariabiliModbus
            Select Case index
                Case 0
                    Return TipoVariabiliModbus.modbusOutputCoil
                Case 1
                    Return TipoVariabiliModbus.modbusInputCoil
                Case 2
                    Return TipoVariabiliModbus.modbusInputRegister
                Case Else
                    Return TipoVariabiliModbus.modbusOutputRegister
            End Select
        End Function

        ''' <summary>Position of a register kind in the register-type lists; the inverse of IndexToTipoVarModbus.</summary>
        Public Function TipoVarModbusToIndex(ByVal tipo As TipoVariabiliModbus) As Integer
            Select Case tipo
                Case TipoVariabiliModbus.modbusOutputCoil
                    Return 0
                Case TipoVariabiliModbus.modbusInputCoil
                    Return 1
                Case TipoVariabiliModbus.modbusInputRegister
                    Return 2
                Case Else
                    Return 3
            End Select
        End Function

        ''' <summary>
        ''' Copy of Config.Tabelle.ModbusType whose IDs are the register kinds themselves (0, 1, 3, 4)
        ''' instead of their positions: the list of the dialogs that store the kind (the S401 reads and writes).
        ''' </summary>
        Public Function TabellaTipiVarModbus() As DS.TabelleDS.ModbusTypeDataTable
            Dim dt As DS.TabelleDS.ModbusTypeDataTable = CType(Config.Tabelle.ModbusType.Copy, DS.TabelleDS.ModbusTypeDataTable)
            ' From the last row down, so that no ID takes one that another row still holds.
            For i As Integer = dt.Count - 1 To 0 Step -1
                dt(i).ID = IndexToTipoVarModbus(dt(i).ID)
            Next
            dt.AcceptChanges()
            Return dt
        End Function

#End Region

    End Module
End Namespace

''' <summary>
''' Project kinds as the variable settings tell them apart: ProgettoNZD is the Z-NET project,
''' whose module variables carry their extended properties (OPC, initial value...) in the file.
''' </summary>
Public Enum ProjectTypes As Integer
    ProgettoNZD = Config.TipiProgetto.ZNET
    ProgettoIO = Config.TipiProgetto.ZNETIO
End Enum
