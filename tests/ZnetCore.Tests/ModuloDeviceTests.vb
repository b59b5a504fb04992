Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit
Imports ZNET
Imports ZNET.Moduli

''' <summary>
''' The module jobs of the module page (read and write a module's configuration, poll its live
''' readings on the Test tab) run by AsyncOp
''' against the Modbus TCP stand-in of stubs/modbus-device, seeded with a Z4AI at address 3
''' (stubs/modbus-device/z4ai.json). The communication settings point the line at 127.0.0.1.
''' </summary>
Public Class ModuloDeviceTests

    ''' <summary>Runs the Begin call as the module page does and pumps messages until the job ends.</summary>
    Private Shared Sub attendi(ByVal op As AsyncOp, ByVal avvia As Action)
        avvia()
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While op.IsRunning AndAlso sw.ElapsedMilliseconds < 20000
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        For i As Integer = 1 To 10
            Application.DoEvents()
        Next
        Assert.False(op.IsRunning)
    End Sub

    <Fact>
    Public Sub Z4AI_LeggiScriviConfigurazioneELetturaDatiSuModbusTcp()
        suStandIn(File.ReadAllText(StandInModbus.PercorsoStub("z4ai.json")),
            Sub(t, op)
                Dim esterno As Z4AI = DirectCast(t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0), Z4AI)
                Dim errori As New List(Of String)
                AddHandler op.Error, Sub(s, e) errori.Add(e.Message)

                ' Read: the identification register is checked, then BAUDR..ISCALE4 are read.
                Dim letto As Modulo = esterno.GetNewModulo
                attendi(op, Sub() op.BeginReadConfigModulo(esterno, letto))
                Assert.True(errori.Count = 0, String.Join("; ", errori))
                Assert.False(op.ErrorOrCancel)
                Dim r As Z4AI = DirectCast(op.ModuloResult, Z4AI)
                Assert.Same(letto, r)
                Assert.Equal(3, r.IndirizzoReg)
                Assert.Equal(5, r.BaudRate)
                Assert.True(r.RaddoppioVelocita)
                Assert.True(r.RitardoRisposta)
                Assert.False(r.ParityAttiva)
                Assert.Equal(CShort(7), r.Registri(Z4AI.NReg.INFILT4).Valore)
                Assert.Equal(CShort(20000), r.Registri(Z4AI.NReg.FSCALE1).Valore)
                Assert.Equal(CShort(-1000), r.Registri(Z4AI.NReg.ISCALE2).Valore)
                ' Live values are not configuration and are not read.
                Assert.Equal(CShort(0), r.Registri(Z4AI.NReg.UCH1).Valore)

                ' Write a changed configuration: every EEPROM register goes to its address + 64,
                ' then the reset command to STATUS.
                r.ParityAttiva = True
                r.Registri(Z4AI.NReg.FSCALE1).Valore = 15000
                r.Registri(Z4AI.NReg.INFILT1).Valore = 9
                attendi(op, Sub() op.BeginWriteConfigModulo(esterno, r))
                Assert.True(errori.Count = 0, String.Join("; ", errori))
                Assert.False(op.ErrorOrCancel)

                Dim banco() As Short = op.SerialPort.LeggiRegistri(3, Modbus.TipoVariabiliModbus.modbusOutputRegister, 2 + 64, 14)
                op.SerialPort.Disconnetti()
                For j As Integer = 0 To 13
                    Assert.Equal(r.Registri(Z4AI.NReg.BAUDR + j).Valore, banco(j))
                Next
                Assert.Equal(CShort(&HE), banco(Z4AI.NReg.EPRFLG - 1))
                Assert.Equal(CShort(15000), banco(Z4AI.NReg.FSCALE1 - 1))
                Dim stato() As Short = op.SerialPort.LeggiRegistri(3, Modbus.TipoVariabiliModbus.modbusOutputRegister, Z4AI.NReg.STATUS + 1, 1)
                op.SerialPort.Disconnetti()
                Assert.Equal(esterno.Registri(Z4AI.NReg.STATUS).Valore, stato(0))
                Assert.NotEqual(CShort(0), stato(0))

                ' The reset loads the written configuration: a new read shows it.
                attendi(op, Sub() op.BeginReadConfigModulo(esterno, esterno.GetNewModulo))
                Dim riletto As Z4AI = DirectCast(op.ModuloResult, Z4AI)
                Assert.True(riletto.ParityAttiva)
                Assert.Equal(CShort(15000), riletto.Registri(Z4AI.NReg.FSCALE1).Valore)
                Assert.Equal(CShort(9), riletto.Registri(Z4AI.NReg.INFILT1).Valore)

                ' The Test page polls the live readings, STATUS to UCH4, and sees them change.
                attendi(op, Sub() op.BeginAggiornaDatiModulo2(esterno, esterno.GetNewModulo))
                Assert.Equal(CShort(812), op.ModuloResult.Registri(Z4AI.NReg.NCH1).Valore)
                Assert.Equal(CShort(1), op.ModuloResult.Registri(Z4AI.NReg.UCH4).Valore)
                op.SerialPort.ScriviRegistro(3, Z4AI.NReg.NCH1 + 1, 1234)
                op.SerialPort.Disconnetti()
                attendi(op, Sub() op.BeginAggiornaDatiModulo2(esterno, esterno.GetNewModulo))
                Assert.Equal(CShort(1234), op.ModuloResult.Registri(Z4AI.NReg.NCH1).Valore)
                Assert.True(errori.Count = 0, String.Join("; ", errori))
            End Sub)
    End Sub

    ''' <summary>
    ''' Runs corpo on a new Z-TWS4 project whose modules are reached on the Modbus TCP stand-in,
    ''' seeded with the seed's JSON, and on an AsyncOp for that project.
    ''' </summary>
    Private Shared Sub suStandIn(ByVal testoSeme As String, ByVal corpo As Action(Of TWS, AsyncOp))
        ' The program's start loads the settings first; the line settings are changed after it.
        If Config.Costante Is Nothing Then Config.Init(True)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim seme As String = Path.Combine(cartella, "seme.json")
        File.WriteAllText(seme, testoSeme)
        Dim porta As Integer
        Dim slave As Process = StandInModbus.Avvia(seme, porta)
        Dim eraTcp As Boolean = Config.IsModbusTCP
        Dim tcp As ParametriTCP = Config.ParametriTcp
        Dim prima() As Object = {tcp.Address, tcp.Port, tcp.Timeout}
        Try
            Config.IsModbusTCP = True
            tcp.Address = "127.0.0.1"
            tcp.Port = porta
            tcp.Timeout = 2000

            Dim t As New TWS(New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "test.log"), Nothing))
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(Path.Combine(cartella, "Prova.znet"), True, TWS.TargetType.Z_TWS4))
            ' The modules are reached directly on the line, not through the TWS web server.
            t.Opzioni.ZprogIsEthernet = False
            Using f As New Form
                Dim h As IntPtr = f.Handle
                corpo(t, New AsyncOp(f, t.Log) With {.TWS = t})
            End Using
        Finally
            Config.IsModbusTCP = eraTcp
            tcp.Address = CStr(prima(0))
            tcp.Port = CInt(prima(1))
            tcp.Timeout = CInt(prima(2))
            If Not slave.HasExited Then slave.Kill()
            slave.WaitForExit(5000)
            slave.Dispose()
            Try
                Directory.Delete(cartella, True)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Invia config of a Z4DI2AI2DO (and of its firmware-1 version): its registers go out one at a
    ''' time at their own addresses, with 100 in registers 51 and 54 whatever the configuration
    ''' sent holds there.
    ''' </summary>
    <Theory>
    <InlineData(CInt(Config.TipoModulo.Z4DI2AI2DO), 0)>
    <InlineData(CInt(Config.TipoModulo.Z4DI2AI2DO_1), 1)>
    Public Sub Z4DI2AI2DO_InviaConfig_Registri51e54A100(ByVal tipo As Integer, ByVal versione As Integer)
        suStandIn("{""moduli"": [{""indirizzo"": 4, ""registri"": {""0"": " & (tipo * 256 + versione) & "}}]}",
            Sub(t, op)
                Dim esterno As Modulo = t.AggiungiModulo(tipo, 4, versione)
                Dim errori As New List(Of String)
                AddHandler op.Error, Sub(s, e) errori.Add(e.Message)

                Dim inviata As Modulo = esterno.GetNewModulo
                For r As Integer = 51 To 54
                    inviata.Registri(r).Valore = r
                Next
                attendi(op, Sub() op.BeginWriteConfigModulo(esterno, inviata))
                Assert.True(errori.Count = 0, String.Join("; ", errori))
                Assert.False(op.ErrorOrCancel)

                Dim banco() As Short = op.SerialPort.LeggiRegistri(4, Modbus.TipoVariabiliModbus.modbusOutputRegister, 51 + 1, 4)
                op.SerialPort.Disconnetti()
                Assert.Equal({CShort(100), CShort(52), CShort(53), CShort(100)}, banco)
            End Sub)
    End Sub

    ''' <summary>
    ''' A module job asked for while another runs is refused and leaves the running one as it was:
    ''' the Test page's reading of the Z4AI, with a reset of another module asked for at once, ends
    ''' as that reading, with the Z4AI's live values as its result.
    ''' </summary>
    <Fact>
    Public Sub JobRifiutatoMentreUnAltroGira_NonCambiaQuelloInCorso()
        suStandIn("{""moduli"": [{""indirizzo"": 3, ""registri"": {""0"": 1792, ""16"": 812}}]}",
            Sub(t, op)
                Dim esterno As Modulo = t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0)
                Dim altro As Modulo = t.AggiungiModulo(Config.TipoModulo.Z4AI, 5, 0)
                Dim letto As Modulo = esterno.GetNewModulo
                attendi(op, Sub()
                                op.BeginAggiornaDatiModulo2(esterno, letto)
                                op.BeginReset(altro)
                            End Sub)
                Assert.False(op.ErrorOrCancel)
                Assert.Equal(AsyncOp.Operazione.AggiornaDatiModulo2, op.OperazioneCorrente)
                Assert.Same(letto, op.ModuloResult)
                Assert.Equal(CShort(812), letto.Registri(Z4AI.NReg.NCH1).Valore)
            End Sub)
    End Sub

End Class
