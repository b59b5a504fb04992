Imports System.IO
Imports Xunit
Imports ZNET

''' <summary>
''' A module's Test page as ZNET.exe shows it in the module's panel, on an I/O project whose line is Modbus TCP to the
''' module stand-in (stubs/modbus-device, seeded with z8tc_z3ao_z10dout.json: a Z8TC at 1, a Z8AI at 2, a Z3AO at 3, a
''' Z10DOUT at 4; z203_1.json: a Z203_1 at 5), with Inizio test pressed: what it shows of the module and what its outputs write.
''' </summary>
Public Class PagineTestModuliTests

    ''' <summary>
    ''' Runs corpo on the Test page of the module of the type at the address, once the test started on the page shows
    ''' its first reading (pronta); then stops the test. Nothing is written to the page's log as an error.
    ''' </summary>
    Private Shared Sub provaPagina(ByVal tipo As Config.TipoModulo, ByVal indirizzo As Integer, ByVal pronta As Func(Of Control, Boolean),
                                   ByVal corpo As Action(Of Control, Moduli.Modulo), Optional ByVal seme As String = "z8tc_z3ao_z10dout.json")
        Ambiente.Prepara()
        modMain.Init()      ' the page runs its test on the program's AsyncOp, on the main form
        Dim hm As IntPtr = modMain.FormMain.Handle
        Dim porta As Integer
        Dim slave As Process = StandInModbus.Avvia(StandInModbus.PercorsoStub(seme), porta)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "ZnetApp.Tests." & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim tcp As ParametriTCP = Config.ParametriTcp
        Dim prima() As Object = {Config.IsModbusTCP, tcp.Address, tcp.Port}
        Try
            Dim log As New Landador.McLog.Log("ZnetApp.Tests", Path.Combine(cartella, "test.log"), Nothing)
            Dim t As New TWS(log)
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(Path.Combine(cartella, "Prova.znetio"), True, TWS.TargetType.TWS_NONE))
            ' Set COM after the project is read (reading it loads the line settings): Modbus TCP to the stand-in; the
            ' modules are reached on the line, not through a TWS.
            Config.IsModbusTCP = True
            tcp.Address = "127.0.0.1"
            tcp.Port = porta
            t.Opzioni.ZprogIsEthernet = False
            Config.OperazioniAsincrone.TWS = t
            Dim m As Moduli.Modulo = t.AggiungiModulo(tipo, indirizzo, 0)
            Using f As New Form With {.ClientSize = New Size(1200, 900)}, pannello As New Finestre.ctlModulo(t, m, log) With {.Dock = DockStyle.Fill}
                f.Controls.Add(pannello)
                f.Show()
                pannello.TC.SelectedTab = pannello.TC.TabPages("tpTest")
                Dim pagina As Control = pannello.TC.SelectedTab.Controls(0)
                Dim prova As CheckBox = DirectCast(pagina.Controls.Find("chkAggiorna", True)(0), CheckBox)
                prova.Checked = True
                Try
                    TWSStatoTests.attendi(Function() pronta(pagina))
                    corpo(pagina, m)
                Finally
                    prova.Checked = False
                    TWSStatoTests.attendi(Function() Not Config.OperazioniAsincrone.IsRunning)
                End Try
            End Using
            Dim righe As String = If(File.Exists(Path.Combine(cartella, "test.log")), File.ReadAllText(Path.Combine(cartella, "test.log")), "")
            Assert.DoesNotContain(vbTab & "Errore" & vbTab, righe)
        Finally
            Config.IsModbusTCP = CBool(prima(0))
            tcp.Address = CStr(prima(1))
            tcp.Port = CInt(prima(2))
            modMain.FormMain.Dispose()
            If Not slave.HasExited Then slave.Kill()
            slave.WaitForExit(5000)
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the page's test run two more jobs after the one now running (a change flagged on the page is written by
    ''' the next), stops it, then reads the register from the module.
    ''' </summary>
    Private Shared Function registroDopo(ByVal pagina As Control, ByVal indirizzo As Integer, ByVal registro As Integer) As Short
        Dim op As AsyncOp = Config.OperazioniAsincrone
        Dim fatti As Integer
        Dim conta As EventHandler = Sub(s, e) fatti += 1
        AddHandler op.Completed, conta
        TWSStatoTests.attendi(Function() fatti >= 3)
        RemoveHandler op.Completed, conta
        DirectCast(pagina.Controls.Find("chkAggiorna", True)(0), CheckBox).Checked = False
        TWSStatoTests.attendi(Function() Not op.IsRunning)
        Dim v() As Short = op.SerialPort.LeggiRegistri(indirizzo, Modbus.TipoVariabiliModbus.modbusOutputRegister, registro + 1, 1)
        op.SerialPort.Disconnetti()
        Return v(0)
    End Function

    Private Shared Function testo(ByVal pagina As Control, ByVal nome As String) As String
        Return pagina.Controls.Find(nome, True)(0).Text
    End Function

    Private Shared Function rosso(ByVal led As Control) As Boolean
        Return DirectCast(led, Controlli.Led).Colore = Color.Red
    End Function

    ''' <summary>
    ''' Z8TC: every cycle shows the eight readings (tenths of °C) and the four cold junctions; each channel's error LED
    ''' is its thermocouple's fault (channel 6 broken in the seed), each pair's fault LED the pair's fault (pair 2,
    ''' channels 3 and 4, faulty in the seed).
    ''' </summary>
    <Fact>
    Public Sub Z8TC_OttoLettureEGuastoDellaCoppia()
        provaPagina(Config.TipoModulo.Z8TC, 1, Function(p) testo(p, "lblValore7") = (32.0).ToString("0.0"),
            Sub(p, m)
                For k As Integer = 0 To 7
                    Assert.Equal(((215 + 15 * k) / 10.0).ToString("0.0"), testo(p, "lblValore" & k))
                    Assert.Equal(k = 5, rosso(p.Controls.Find("ledErrTC" & k, True)(0)))
                Next
                For j As Integer = 0 To 3
                    Assert.Equal(((250 + 2 * j) / 10.0).ToString("0.0"), testo(p, "lblTempGF" & j))
                    Assert.Equal(j = 1, rosso(p.Controls.Find("ledErrGuasto" & j, True)(0)))
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Z8AI: the channels' error LEDs, in their column under the captions 1 to 8, show the status register (channels
    ''' 1, 4 and 8 in error in the seed); Reset stato, the test stopped, clears all eight and writes the module's status.
    ''' </summary>
    <Fact>
    Public Sub Z8AI_ResetStatoSpegneILedEScriveIlModulo()
        provaPagina(Config.TipoModulo.Z8AI, 2, Function(p) testo(p, "lblValore8") = "800",
            Sub(p, m)
                Dim leds As List(Of Controlli.Led) = p.Controls.Find("gbIngressi", True)(0).Controls.OfType(Of Controlli.Led)().
                    Where(Function(l) l.Name <> "LedErrLamp").OrderBy(Function(l) l.Top).ToList()
                For n As Integer = 1 To 8
                    Assert.Equal(CStr(n), leds(n - 1).Testo)
                    Assert.Equal(n = 1 OrElse n = 4 OrElse n = 8, rosso(leds(n - 1)))
                Next
                Dim prova As CheckBox = DirectCast(p.Controls.Find("chkAggiorna", True)(0), CheckBox)
                prova.Checked = False
                TWSStatoTests.attendi(Function() prova.Enabled)     ' Fine test taken by the page
                DirectCast(p.Controls.Find("btnResetStato", True)(0), Button).PerformClick()
                Assert.DoesNotContain(leds, AddressOf rosso)
                Dim op As AsyncOp = Config.OperazioniAsincrone
                Dim v() As Short = op.SerialPort.LeggiRegistri(2, Modbus.TipoVariabiliModbus.modbusOutputRegister, Moduli.Z8AI.NReg.STATUS + 1, 1)
                op.SerialPort.Disconnetti()
                Assert.Equal(0S, v(0))
            End Sub)
    End Sub

    ''' <summary>
    ''' Z203_1: Carica contatore, the test stopped, writes the counter to registers 30-31 (ENERGY_AUX_M, _L) and, once that write is done,
    ''' the load command 47818 to register 29 (COMMAND).
    ''' </summary>
    <Fact>
    Public Sub Z203_1_CaricaContatoreScriveIlComandoDopoIlValore()
        provaPagina(Config.TipoModulo.Z203_1, 5, Function(p) testo(p, "lblVrmsFloat") = (230.0).ToString("0.00"),
            Sub(p, m)
                Dim prova As CheckBox = DirectCast(p.Controls.Find("chkAggiorna", True)(0), CheckBox)
                prova.Checked = False
                TWSStatoTests.attendi(Function() prova.Enabled)     ' Fine test taken by the page
                DirectCast(p.Controls.Find("txtEnergyAux", True)(0), NumericUpDown).Value = 70000
                DirectCast(p.Controls.Find("btnCaricaContatore", True)(0), Button).PerformClick()
                Dim op As AsyncOp = Config.OperazioniAsincrone
                TWSStatoTests.attendi(Function() Not op.IsRunning)
                Dim v() As Short = op.SerialPort.LeggiRegistri(5, Modbus.TipoVariabiliModbus.modbusOutputRegister, Moduli.Z203_1.NReg.COMMAND + 1, 3)
                op.SerialPort.Disconnetti()
                Assert.Equal({CShort(47818 - 65536), 1S, 4464S}, v)     ' 70000 = 1 * 65536 + 4464, high word first
            End Sub, "z203_1.json")
    End Sub

    ''' <summary>Z3AO: Output 1 changed to 3000 on the page reaches register 4 (OUTCH1).</summary>
    <Fact>
    Public Sub Z3AO_UscitaCambiataScrittaNelModulo()
        provaPagina(Config.TipoModulo.Z3AO, 3, Function(p) DirectCast(p.Controls.Find("Output3", True)(0), NumericUpDown).Value = 7500,
            Sub(p, m)
                DirectCast(p.Controls.Find("Output1", True)(0), NumericUpDown).Value = 3000
                Assert.Equal(CShort(3000), registroDopo(p, 3, Moduli.Z3AO.NReg.OUTCH1))
            End Sub)
    End Sub

    ''' <summary>
    ''' Z10DOUT: the tension, and the Diag / Shorted / Hot LEDs as they stand on screen, in the column of their heading
    ''' and on the row of "Canale n", show the module's registers (3, 6, 7: channel 10, 3, 8 on); Uscita 5 ticked
    ''' reaches the module's outputs.
    ''' </summary>
    <Fact>
    Public Sub Z10DOUT_LedInTabellaEUscitaScritta()
        provaPagina(Config.TipoModulo.Z10DOUT, 4, Function(p) testo(p, "lblTensione") = (24.3).ToString("F2"),
            Sub(p, m)
                Dim gb As Control = p.Controls.Find("Diag1", True)(0).Parent
                Dim etichetta = Function(s As String) gb.Controls.OfType(Of Label)().Single(Function(l) l.Text = s)
                For Each col In {("Diag", 10), ("Shorted", 3), ("Hot", 8)}
                    Dim h As Label = etichetta(col.Item1)
                    For n As Integer = 1 To 10
                        Dim r As Label = etichetta("Canale " & n)
                        Dim led As Control = gb.Controls.OfType(Of Controlli.Led)().Single(
                            Function(l) l.Left < h.Right AndAlso l.Right > h.Left AndAlso Math.Abs(l.Top + l.Height \ 2 - r.Top - r.Height \ 2) <= 8)
                        Assert.True((n = col.Item2) = rosso(led), col.Item1 & " " & n)
                    Next
                Next
                DirectCast(p.Controls.Find("Uscita5", True)(0), CheckBox).Checked = True
                Assert.Equal(CShort(&H11), registroDopo(p, 4, Moduli.Z10DOUT.NReg.OUTPUTS))
            End Sub)
    End Sub

End Class
