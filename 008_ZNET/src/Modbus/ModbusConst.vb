Namespace Modbus
    Public Enum TipoDiDati
        [BOOL]
        [INT]
        [UINT]
        [DINT]
        [REAL]
        [DOUBLE33]
        [UDINT]
    End Enum

    Public Enum TipoVariabiliModbus
        modbusOutputCoil
        modbusInputCoil
        ''' <summary>
        ''' Coils take implicit 0 and 1; registers are pinned to 3 and 4, so 2 is unused.
        ''' </summary>
        modbusInputRegister = 3 'Vedi scheda Processore per verificare ksi1 e ksi2
        modbusOutputRegister = 4 'Vedi scheda Processore per verificare ksh1 e ksh2

        ' Names the module and register code uses for the same four kinds.
        CoilOutput = modbusOutputCoil
        modbusOutputDiscrete = modbusOutputCoil
        InputDiscrete = modbusInputCoil
        DiscreteInput = modbusInputCoil
        modbusInputDiscrete = modbusInputCoil
        Input = modbusInputRegister
        InputRegister = modbusInputRegister
        HoldingOutput = modbusOutputRegister
        'Ricordarsi di aggiornare anche in VariabiliModbus.vb
    End Enum

    Public Enum Protocollo
        ModbusRTU
        ModbusTCP
    End Enum
End Namespace
