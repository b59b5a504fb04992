Imports Xunit
Imports ZNET.Modbus

''' <summary>Frames the Modbus driver builds for the module reads and writes.</summary>
Public Class ModbusTests

    <Fact>
    Public Sub LetturaRtu_FrameConCrc()
        ' Holding registers 1..10 of slave 1: the textbook frame 01 03 0000 000A with CRC C5 CD.
        Dim cmd As Byte() = DriverModbus.ComandoLettura(Protocollo.ModbusRTU, 1, TipoVariabiliModbus.modbusOutputRegister, 1, 10, TipoDiDati.INT)
        Assert.Equal(New Byte() {&H1, &H3, &H0, &H0, &H0, &HA, &HC5, &HCD}, cmd)
    End Sub

    <Fact>
    Public Sub LetturaRtu_RealContaDueRegistriPerValore()
        ' Input registers from 5 of slave 17, three REAL values = six registers.
        Dim cmd As Byte() = DriverModbus.ComandoLettura(Protocollo.ModbusRTU, 17, TipoVariabiliModbus.modbusInputRegister, 5, 3, TipoDiDati.REAL)
        Assert.Equal(New Byte() {&H11, &H4, &H0, &H4, &H0, &H6, &H33, &H59}, cmd)
    End Sub

    <Fact>
    Public Sub LetturaTcp_IntestazioneSenzaCrc()
        Dim cmd As Byte() = DriverModbus.ComandoLettura(Protocollo.ModbusTCP, 1, TipoVariabiliModbus.modbusOutputCoil, 1, 8, TipoDiDati.BOOL, 7)
        Assert.Equal(New Byte() {&H0, &H7, &H0, &H0, &H0, &H6, &H1, &H1, &H0, &H0, &H0, &H8}, cmd)
    End Sub

    <Fact>
    Public Sub ScritturaCoilTcp_BoolCoilSingolaAltriTipiUnaCoil()
        ' Force single coil 1 of slave 1: FF 00 turns it on.
        Assert.Equal(New Byte() {0, 5, 0, 0, 0, 6, 1, 5, 0, 0, &HFF, 0},
                     DriverModbus.ComandoScrittura(Protocollo.ModbusTCP, 1, TipoVariabiliModbus.modbusOutputCoil, 1, TipoDiDati.BOOL, 5, True))
        ' A coil of a word type: force multiple coils, one coil, one data byte.
        Assert.Equal(New Byte() {0, 5, 0, 0, 0, 8, 1, &HF, 0, 0, 0, 1, 1, 1},
                     DriverModbus.ComandoScrittura(Protocollo.ModbusTCP, 1, TipoVariabiliModbus.modbusOutputCoil, 1, TipoDiDati.INT, 5, True))
    End Sub

    <Fact>
    Public Sub RispostaFileRecord_RegistroAltoPrima()
        ' Serial reply: slave 1, function 14h, byte count 4, then length 3, reference type 6 and
        ' register 01 02, which is 258.
        Dim files() As DriverModbus.FileModbus = {New DriverModbus.FileModbus(1, 0, 1)}
        DriverModbus.ValoreRegistri(Protocollo.ModbusRTU, files, 0, 1, New Byte() {1, &H14, 4, 3, 6, 1, 2, 0, 0})
        Assert.Equal(258S, files(0).Registers(0).Valore)
    End Sub

    <Fact>
    Public Sub IndiceTipoRegistro_AndataERitorno()
        For i As Integer = 0 To 3
            Assert.Equal(i, DriverModbus.TipoVarModbusToIndex(DriverModbus.IndexToTipoVarModbus(i)))
        Next
        Assert.Equal(TipoVariabiliModbus.modbusInputRegister, DriverModbus.IndexToTipoVarModbus(2))
    End Sub

End Class
