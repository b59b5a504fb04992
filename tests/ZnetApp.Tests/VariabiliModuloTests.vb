Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Xunit
Imports ZNET

''' <summary>
''' The variables of the modules a CPU project takes from the catalogue: shown and named in the module's
''' VARS tab, picked for an alarm and for the data log, exported to the PLC project, and the names the
''' CPU I/O module's outputs are sent under.
''' </summary>
Public Class VariabiliModuloTests

    ''' <summary>A new Z-TWS4 project (Straton) with a Z4AI and a Z203 added from the catalogue, offline.</summary>
    Private Shared Function progettoConModuli() As TWS
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS4)
        t.AggiungiModulo(Config.TipoModulo.Z4AI, 0, 0)
        t.AggiungiModulo(Config.TipoModulo.Z203, 0, 0)
        Return t
    End Function

    ''' <summary>Answers the first modal dialog of type F that shows, from the loop of the dialog that opens it.</summary>
    Private Shared Function rispondi(Of F As Form)(ByVal azione As Action(Of F)) As Timer
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each frm As Form In Application.OpenForms
                                    If TypeOf frm Is F AndAlso frm.Visible Then
                                        tm.Stop()
                                        azione(DirectCast(frm, F))
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    Private Shared Function trova(Of C As Control)(ByVal padre As Control, ByVal nome As String) As C
        Return DirectCast(padre.Controls.Find(nome, True)(0), C)
    End Function

    ''' <summary>A panel docked in a form that is shown, on the page pagina of its tab control tc.</summary>
    Private Shared Function mostra(Of C As Control)(ByVal f As Form, ByVal ctl As C, ByVal tc As String, ByVal pagina As String) As C
        ctl.Dock = DockStyle.Fill
        f.Controls.Add(ctl)
        f.Show()
        trova(Of TabControl)(ctl, tc).SelectedTab = trova(Of TabPage)(ctl, pagina)
        Application.DoEvents()
        Return ctl
    End Function

    Private Shared Sub premi(ByVal c As Control, ByVal nome As String)
        trova(Of Button)(c, nome).PerformClick()
    End Sub

    ''' <summary>
    ''' The Z4AI's VARS tab lists the variables of its readings, enabled and named as the module was added, and
    ''' with "Show all var" one per register; ticking INFILT1 names it, a description typed on NCH1 is kept,
    ''' and both come back when the saved project is opened again.
    ''' </summary>
    <Fact>
    Public Sub SchedaVARS_VariabileSpuntataENominata_TornaDopoSalvaERiapertura()
        Dim t As TWS = progettoConModuli()
        modMain.Init()      ' closing the panel cancels its test through the program's AsyncOp
        Dim letture As String() = {"STATUS", "NCH1", "NCH2", "NCH3", "NCH4", "UCH1", "UCH2", "UCH3", "UCH4"}
        Dim righe = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells("ID").Value))
        Using f As New Form With {.ClientSize = New Size(1200, 900)}, pannello = mostra(f, New Finestre.ctlModulo(t, t.Moduli(0), t.Log), "TC", "tpVARS")
            Dim grd = trova(Of DataGridView)(pannello, "dgVar")
            Assert.Equal(letture, righe(grd).Keys)
            Assert.Equal("M1_NCH1", righe(grd)("NCH1").Cells("Nome").Value)
            trova(Of CheckBox)(pannello, "chkShowAllVar").Checked = True
            Assert.Equal(t.Moduli(0).Registri.Cast(Of Registro).Select(Function(r) r.Nome), righe(grd).Keys)

            grd.CurrentCell = righe(grd)("INFILT1").Cells("Enabled")
            grd.BeginEdit(True)
            DirectCast(grd.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
            grd.EndEdit()
            Assert.Equal("M1_INFILT1", righe(grd)("INFILT1").Cells("Nome").Value)
            grd.CurrentCell = righe(grd)("NCH1").Cells("Descrizione")
            grd.BeginEdit(True)
            grd.EditingControl.Text = "Livello vasca"
            grd.EndEdit()
            premi(pannello, "btnApplica")
        End Using
        Dim m As Moduli.Modulo = PannelloCPUTests.apriInMain(t).Moduli(0)
        Using f As New Form With {.ClientSize = New Size(1200, 900)}, pannello = mostra(f, New Finestre.ctlModulo(modMain.PlcTWS, m, t.Log), "TC", "tpVARS")
            trova(Of CheckBox)(pannello, "chkShowAllVar").Checked = False
            Dim grd = righe(trova(Of DataGridView)(pannello, "dgVar"))
            Assert.Equal(letture.Concat({"INFILT1"}).OrderBy(Function(x) x), grd.Keys.OrderBy(Function(x) x))
            Assert.Equal("M1_INFILT1", grd("INFILT1").Cells("Nome").Value)
            Assert.Equal("Livello vasca", grd("NCH1").Cells("Descrizione").Value)
        End Using
        modMain.FormMain.Dispose()
        Assert.True(m.Variables.Single(Function(v) v.ID = "INFILT1").IsOK)
    End Sub

    ''' <summary>
    ''' FT > Allarmi, Nuovo allarme on the analog page, Scelta variabile: the Z4AI's entry lists its enabled
    ''' variables; NCH1 picked names the alarm, which Applica keeps and the reopened project still holds
    ''' on the module's variable.
    ''' </summary>
    <Fact>
    Public Sub Allarme_SuVariabileDelModulo_SceltaSalvataERiaperta()
        Dim t As TWS = progettoConModuli()
        Dim elenco As String() = Nothing
        Using f As New Form With {.ClientSize = New Size(1000, 600)}, ctl = mostra(f, New Finestre.ctlAllarmi(t), "tc", "tpAllarmiAnalogici")
            Dim scelta As Timer = Nothing
            Using tm = rispondi(Of frmEditAllarmeAnalogico)(
                Sub(dlg)
                    scelta = rispondi(Of Finestre.frmSceltaVar)(
                        Sub(sv)
                            Dim lb = trova(Of ListBox)(sv, "lbModuli"), grd = trova(Of DataGridView)(sv, "grd")
                            lb.SelectedIndex = lb.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString.EndsWith("Z4AI"))
                            elenco = grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nome").Value)).ToArray()
                            grd.CurrentCell = grd.Rows(Array.IndexOf(elenco, "M1_NCH1")).Cells("Nome")
                            GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, {New KeyEventArgs(Keys.Down)})
                            premi(sv, "btnOK")
                        End Sub)
                    premi(dlg, "btnSceltaVariabile")
                    premi(dlg, "btnOK")
                End Sub)
                premi(ctl, "btnNuovoAllarme")
            End Using
            scelta?.Dispose()
            premi(ctl, "btnApplica")
        End Using
        Assert.Equal(t.Moduli(0).Variables.Where(Function(v) v.IsOK).Select(Function(v) v.Nome), elenco)
        Assert.Contains("M1_NCH1", elenco)
        Dim t2 As TWS = PannelloCPUTests.apriInMain(t)
        modMain.FormMain.Dispose()
        Dim al As AllarmeAnalogico = t2.Telecontrollo.AllarmiAnalogici.Single()
        Assert.Equal("M1_NCH1", al.NomeVar)
        Assert.Same(t2.Moduli(0).Variables.Single(Function(x) x.ID = "NCH1"), t2.GetVariabileFromName(al.NomeVar))
    End Sub

    ''' <summary>
    ''' The data log's first group, Scelta variabili: the choice offers the enabled variables of both
    ''' modules; the one moved into the group is what the group's page shows and Applica writes to the group.
    ''' </summary>
    <Fact>
    Public Sub LogDati_SceltaVariabili_OffreQuelleDeiModuli()
        Dim t As TWS = progettoConModuli()
        Dim offerte As String() = Nothing
        Using f As New Form With {.ClientSize = New Size(1200, 800)}, ctl = mostra(f, New Finestre.ctlLogDati(t), "tc", "tpGruppo0")
            Dim gruppo As Control = trova(Of Control)(ctl, "ctlImpVarLog1")
            Using tm = rispondi(Of Finestre.frmSceltaVarLog)(
                Sub(dlg)
                    Dim grd = trova(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(dlg, "grdVar")
                    offerte = grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nome").Value)).ToArray()
                    grd.SelectedRows.Add(Array.IndexOf(offerte, "M2_VRMS_INT"))
                    premi(dlg, "btnDX")
                    premi(dlg, "btnOK")
                End Sub)
                premi(gruppo, "btnSceltaVariabili")
            End Using
            Dim grdGruppo = trova(Of DataGridView)(gruppo, "grd")
            Assert.Equal({"M2_VRMS_INT"}, grdGruppo.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("NomeVar").Value))
            premi(ctl, "btnApplica")
        End Using
        Dim abilitate = t.Moduli.Cast(Of Moduli.Modulo).SelectMany(Function(m) m.Variables).Where(Function(v) v.IsOK).Select(Function(v) v.Nome)
        Assert.Equal(abilitate.OrderBy(Function(x) x), offerte.OrderBy(Function(x) x))
        Assert.Contains("M1_NCH1", offerte)
        Assert.Equal({"M2_VRMS_INT"}, t.Telecontrollo.GruppoVarLog(0).Variabili.Select(Function(v) v.NomeVar).ToArray())
    End Sub

    ''' <summary>
    ''' The PLC project's export (Znet2Xml on the Straton.xml the workbench exports) declares the enabled
    ''' module variables with their type and maps them in shm.csv; the disabled ones stay out.
    ''' </summary>
    <Fact>
    Public Sub EsportazionePLC_PortaLeVariabiliAbilitateDeiModuli()
        Dim t As TWS = progettoConModuli()
        t.ParametriStraton.SharedMemoryEnabled = True
        Config.PathStraton = t.CartellaProgetto     ' where the workbench would stand
        Dim xml As String = Path.Combine(t.CartellaProgetto, "Straton.xml")
        File.WriteAllText(xml, "<K5project><variables><group name=""(Global)""/><group name=""(Retain)""/></variables><fieldbus/><networks/><programs/><definitions/></K5project>")
        Assert.True(t.ParametriStraton.Znet2Xml())
        Dim doc As New Xml.XmlDocument()
        doc.Load(xml)
        Dim vars = doc.SelectNodes("K5project/variables/group[1]/var").Cast(Of Xml.XmlElement).
            ToDictionary(Function(v) v.GetAttribute("name"), Function(v) v.GetAttribute("type"))
        Assert.Equal("INT", vars("M1_NCH1"))
        Assert.Equal("INT", vars("M2_VRMS_INT"))
        Assert.DoesNotContain(vars.Keys, Function(n) n.Contains("INFILT1"))
        Dim shm As String() = File.ReadAllLines(Path.Combine(t.CartellaProgetto, "shm.csv"))
        Assert.Contains(shm, Function(l) l.StartsWith("""M1_NCH1"";"))
        Assert.Contains(shm, Function(l) l.StartsWith("""M2_VRMS_INT"";"))
    End Sub

    ''' <summary>
    ''' A Z-MINIRTU's shared memory has the fixed size of that target, so its export with the shared memory
    ''' on fits and succeeds.
    ''' </summary>
    <Fact>
    Public Sub EsportazionePLC_MiniRTU_StaNellaMemoriaCondivisa()
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_MINIRTU)
        t.ParametriStraton.SharedMemoryEnabled = True
        Config.PathStraton = t.CartellaProgetto
        File.WriteAllText(Path.Combine(t.CartellaProgetto, "Straton.xml"), "<K5project><variables><group name=""(Global)""/><group name=""(Retain)""/></variables><fieldbus/><networks/><programs/><definitions/></K5project>")
        Assert.True(t.ParametriStraton.Znet2Xml())
    End Sub

    ''' <summary>
    ''' A Z-TWS4's I/O module: an output switched on its Test page is sent to the device under the name of
    ''' the variable of that output's register, the one the VARS tab gave it and the PLC export declares.
    ''' </summary>
    <Fact>
    Public Sub UsciteCPU_InviateColNomeDellaVariabileDellUscita()
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS4_2)
        Dim io As Moduli.TWS4_IO = DirectCast(t.ModuloRTU1, Moduli.TWS4_IO)
        Dim v As Variabili.Variable = io.Variables.Single(Function(x) x.ID = "DO_02")      ' enabled and named as the project took its module
        Dim porta As Integer
        Dim s As New Sockets.TcpListener(IPAddress.Loopback, 0)
        s.Start()
        porta = DirectCast(s.LocalEndpoint, IPEndPoint).Port
        s.Stop()
        Dim richiesta As String = Nothing
        Using l As New HttpListener()
            l.Prefixes.Add("http://127.0.0.1:" & porta & "/")
            l.Start()
            Dim risposta = l.GetContextAsync().ContinueWith(
                Sub(c)
                    richiesta = c.Result.Request.Url.Query
                    Dim b As Byte() = Text.Encoding.ASCII.GetBytes("OK" & vbLf & "#" & v.Nome & vbTab & "0" & vbLf)
                    c.Result.Response.OutputStream.Write(b, 0, b.Length)
                    c.Result.Response.Close()
                End Sub)
            t.ConnIndirizzoTCP = "127.0.0.1"
            t.ConnHttpPort = porta
            io.DO(1) = True         ' as the Test page's DO2 box does
            io.ToWrite(1) = True
            Dim op As New AsyncOp(Nothing, t.Log) With {.TWS = t}
            op.ScriviUsciteModulo(io, io)
            risposta.Wait(5000)
        End Using
        Assert.Equal("?novars=1&var1=M0_DO_02&value1=1", richiesta)
    End Sub

    ''' <summary>
    ''' In the variables panel with the inputs sorted by name, descending, the scale button of the first row
    ''' shown edits the scale of that row's variable.
    ''' </summary>
    <Fact>
    Public Sub ScalaDaGrigliaOrdinata_ModificaLaRigaMostrata()
        Dim t As TWS = progettoConModuli()
        Using f As New Form With {.Width = 1200, .Height = 700}
            Dim ctl As New Finestre.ctlVariables(t) With {.Dock = DockStyle.Fill}
            f.Controls.Add(ctl)
            f.Show()
            Application.DoEvents()
            Dim grd As DataGridView = trova(Of DataGridView)(ctl, "grd")
            grd.Sort(grd.Columns("Nome"), ComponentModel.ListSortDirection.Descending)
            grd.CurrentCell = grd.Rows(0).Cells("Nome")
            Dim tm As Timer = rispondi(Of Finestre.frmEditScalamento)(Sub(d)
                                                                          trova(Of Control)(d, "txtISIng").Text = "0"
                                                                          trova(Of Control)(d, "txtFSIng").Text = "10"
                                                                          trova(Of Control)(d, "txtISTec").Text = "0"
                                                                          trova(Of Control)(d, "txtFSTec").Text = "123"
                                                                          premi(d, "btnOK")
                                                                      End Sub)
            Dim m As MethodInfo = GetType(Finestre.ctlVariables).GetMethod("grd_ButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic)
            m.Invoke(ctl, New Object() {grd, Activator.CreateInstance(m.GetParameters()(1).ParameterType, 7, Nothing)})
            tm.Dispose()
            Assert.Equal(123.0F, CSng(DirectCast(grd.Rows(0).DataBoundItem, DataRowView)("FSTec")))
        End Using
    End Sub

End Class
