Imports System.IO
Imports Xunit
Imports ZNET

''' <summary>
''' The module jobs of a CPU project through the bus of the CPU stand-in (stubs/tws-device/bus.py), seeded with a
''' Z4AI at address 3 (z4ai.json) and the CPU's own I/O at address 0 (cpu_io.json), run by the program's AsyncOp as
''' its windows and pages run them: modules found, a module's configuration read and sent, the CPU's I/O read and
''' its outputs written.
''' </summary>
Public Class TWSBusTests

    ''' <summary>
    ''' Runs corpo on a new project of the target pointed at the stand-in of the model, with its seeds, and on the
    ''' program's AsyncOp for that project.
    ''' </summary>
    Private Shared Sub suDispositivo(ByVal target As TWS.TargetType, ByVal modello As String, ByVal corpo As Action(Of TWS, AsyncOp))
        Dim semi As String = Path.Combine(Path.GetDirectoryName(DispositivoTWS.percorsoStub()), "..", "modbus-device")
        Using d As New DispositivoTWS("--http 0 --ftp 0 --utente user:123456 --modello " & modello &
                                      " --seme """ & Path.Combine(semi, "z4ai.json") & """ --seme """ & Path.Combine(semi, "cpu_io.json") & """"),
              f As New Form
            Dim h As IntPtr = f.Handle
            Dim t As TWS = TWSStatoTests.progetto(target, d)
            corpo(t, New AsyncOp(f, t.Log) With {.TWS = t})
        End Using
    End Sub

    ''' <summary>Starts the job as the page does and lets it end, without error.</summary>
    Private Shared Sub esegui(ByVal op As AsyncOp, ByVal avvia As Action)
        avvia()
        TWSStatoTests.attendi(Function() Not op.IsRunning)
        Assert.False(op.ErrorOrCancel)
    End Sub

    ''' <summary>
    ''' Trova moduli's scan and the wizard's search ask each address through the TWS: the empty address 2 answers
    ''' "Operation timeout", which counts as no module, and address 3 the Z4AI seeded there.
    ''' </summary>
    <Fact>
    Public Sub TrovaModuli_TramiteTWS_TrovaIlModuloSeminato()
        suDispositivo(TWS.TargetType.Z_TWS4, "Z-TWS4",
            Sub(t, op)
                esegui(op, Sub() op.BeginCheckTipoModulo(2))
                Assert.Equal(Config.TipoModulo.NONE, op.TrovaModuloResult)
                esegui(op, Sub() op.BeginCheckTipoModulo(3))
                Assert.Equal(Config.TipoModulo.Z4AI, op.TrovaModuloResult)
                esegui(op, Sub() op.BeginTrovaModulo(3))
                Assert.Equal(Config.TipoModulo.Z4AI, op.TrovaModuloResult)
            End Sub)
    End Sub

    ''' <summary>
    ''' A Z4AI's page in a CPU project: Leggi config reads the seeded configuration through the TWS; Invia config
    ''' writes it at + 64 and resets the module, after which Leggi config reads what was sent; its Test tab reads
    ''' the live values.
    ''' </summary>
    <Fact>
    Public Sub ModuloDellaCPU_LeggiInviaConfigETest_TramiteTWS()
        suDispositivo(TWS.TargetType.Z_TWS4, "Z-TWS4",
            Sub(t, op)
                Dim esterno As Moduli.Modulo = t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0)
                esegui(op, Sub() op.BeginReadConfigModulo(esterno, esterno.GetNewModulo))
                Dim letto As Moduli.Modulo = op.ModuloResult
                Assert.Equal(CShort(20000), letto.Registri(Moduli.Z4AI.NReg.FSCALE1).Valore)
                Assert.Equal(CShort(-1000), letto.Registri(Moduli.Z4AI.NReg.ISCALE2).Valore)

                letto.Registri(Moduli.Z4AI.NReg.FSCALE1).Valore = 15000
                esegui(op, Sub() op.BeginWriteConfigModulo(esterno, letto))
                esegui(op, Sub() op.BeginReadConfigModulo(esterno, esterno.GetNewModulo))
                Assert.Equal(CShort(15000), op.ModuloResult.Registri(Moduli.Z4AI.NReg.FSCALE1).Valore)

                esegui(op, Sub() op.BeginAggiornaDatiModulo2(esterno, esterno.GetNewModulo))
                Assert.Equal(CShort(812), op.ModuloResult.Registri(Moduli.Z4AI.NReg.NCH1).Valore)
            End Sub)
    End Sub

    ''' <summary>
    ''' The Test page of the CPU's own I/O (the module at address 0): its reading (readIOstatus of an S6001 and a
    ''' Z-MINIRTU, readDigIO of a Z-TWS4-2 and a Z-TWS4-RT) shows the seeded register, and an output switched on, as
    ''' the page flags it, is written to the device and read back on.
    ''' </summary>
    <Theory>
    <InlineData(TWS.TargetType.S6001, "S6001", 0, 812, 26, 26)>
    <InlineData(TWS.TargetType.Z_MINIRTU, "Z-MINIRTU", 11, 1500, 35, 35)>
    <InlineData(TWS.TargetType.Z_TWS4_2, "Z-TWS4-2", 2, 16713, 1, 3)>
    <InlineData(TWS.TargetType.Z_TWS4_RT, "Z-TWS4-RT", 6, 1, 1, 7)>
    Public Sub IOdellaCPU_LetturaEUscitaScritta(ByVal target As TWS.TargetType, ByVal modello As String, ByVal lettura As Integer,
                                               ByVal valore As Short, ByVal flag As Integer, ByVal uscita As Integer)
        suDispositivo(target, modello,
            Sub(t, op)
                Dim io As Moduli.Modulo = t.ModuloRTU1
                esegui(op, Sub() op.BeginAggiornaDatiModulo2(io, io.GetNewModulo))
                Assert.Equal(valore, op.ModuloResult.Registri(lettura).Valore)

                ' The outputs go under the names of their variables, which the VARS tab enables.
                For Each v As Variabili.Variable In io.Variables
                    v.Enabled = True
                Next
                io.AddVariableNames(False)
                io.Registri(uscita).Valore = 1
                DirectCast(CallByName(io, "ToWrite", CallType.Get), List(Of Boolean))(flag) = True
                op.ScriviUsciteModulo(io, io)
                esegui(op, Sub() op.BeginAggiornaDatiModulo2(io, io.GetNewModulo))
                Assert.Equal(CShort(1), op.ModuloResult.Registri(uscita).Valore)
            End Sub)
    End Sub

    ''' <summary>
    ''' The Z-MINIRTU's Test page (its register table): with the test running, DO_02 set to 1 in the table is written
    ''' to the device.
    ''' </summary>
    <Fact>
    Public Sub MiniRTU_PaginaTest_UscitaDellaTabellaScrittaSulDispositivo()
        suDispositivo(TWS.TargetType.Z_MINIRTU, "Z-MINIRTU",
            Sub(t, op)
                modMain.Init()      ' the page runs its test on the program's AsyncOp, on the main form
                Dim hm As IntPtr = modMain.FormMain.Handle
                Config.OperazioniAsincrone.TWS = t
                Dim h As New Http(t.ConnIndirizzoTCP, t.ConnHttpPort, t.ConnUser, t.ConnPassword)
                Using f As New Form, pagina As New Moduli.Controlli.ctlMiniRTU_Test(t, t.ModuloRTU1, t.Log)
                    f.Controls.Add(pagina)
                    f.Show()
                    Dim grd As DataGridView = DirectCast(pagina.Controls.Find("grd", True)(0), DataGridView)
                    Dim prova As CheckBox = DirectCast(pagina.Controls.Find("chkAggiorna", True)(0), CheckBox)
                    prova.Checked = True
                    TWSStatoTests.attendi(Function() CStr(grd.Rows(0).Cells("Valore").Value) = "812")
                    grd.Rows(35).Cells("Valore").Value = 1
                    TWSStatoTests.attendi(Function() h.ReadVariable({"Z0REG36"})(0).Valore = "1")
                    prova.Checked = False
                    TWSStatoTests.attendi(Function() Not Config.OperazioniAsincrone.IsRunning)
                End Using
                modMain.FormMain.Dispose()
            End Sub)
    End Sub

End Class
