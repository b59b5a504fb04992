Imports System.IO
Imports System.Reflection
Imports Xunit
Imports ZNET

''' <summary>
''' The jobs of a CPU project that reach the device's folders by FTP, from the main form's menus, on the
''' CPU stand-in (stubs/tws-device): Online > Download avanzato, File > Apri ZTWS, Online > Upload zip to target.
''' </summary>
Public Class TWSFileTests

    ''' <summary>A Z-TWS4 project opened in the main form, pointed at the stand-in's FTP as Progetto > Parametri di connessione does.</summary>
    Private Shared Function progetto(ByVal d As DispositivoTWS) As TWS
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS4)
        t.ConnIndirizzoTCP = "127.0.0.1"
        t.ConnFtpPort = d.PortaFtp
        t.ConnUser = "user"
        t.ConnPassword = "123456"
        Return PannelloCPUTests.apriInMain(t)
    End Function

    ''' <summary>
    ''' Once a visible form of type F is open (and pronto), acts on it (a dialog the code shows and waits for); one
    ''' that is not pronto in 30 s is closed, so that a job that stops there fails rather than waits.
    ''' </summary>
    Friend Shared Sub quando(Of F As Form)(ByVal azione As Action(Of F), Optional ByVal pronto As Func(Of F, Boolean) = Nothing)
        Dim tm As New Timer With {.Interval = 100}
        Dim n As Integer = 0
        AddHandler tm.Tick, Sub()
                                n += 1
                                Dim frm As F = Application.OpenForms.OfType(Of F).FirstOrDefault(Function(x) x.Visible AndAlso (n > 300 OrElse pronto Is Nothing OrElse pronto(x)))
                                If frm Is Nothing Then Return
                                tm.Stop()
                                If n > 300 Then frm.Close() Else azione(frm)
                                tm.Dispose()
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>The visible box on the row of a form's caption, right of it, where a user types what the caption names; Nothing if none.</summary>
    Friend Shared Function accanto(ByVal frm As Form, ByVal didascalia As String) As Control
        Dim tutti As Func(Of Control, IEnumerable(Of Control)) = Nothing
        tutti = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(tutti(x)))
        Dim l As Control = tutti(frm).FirstOrDefault(Function(c) TypeOf c Is Label AndAlso c.Visible AndAlso c.Text = didascalia)
        If l Is Nothing Then Return Nothing
        Return l.Parent.Controls.Cast(Of Control).Where(Function(c) c.Visible AndAlso Not TypeOf c Is Label AndAlso
                                                            Math.Abs(c.Top - l.Top) <= 4 AndAlso c.Left >= l.Right).OrderBy(Function(c) c.Left).FirstOrDefault()
    End Function

    ''' <summary>The Yes/OK of the next message box or input box (the latter with its text), the last form opened.</summary>
    Private Shared Sub conferma(Optional ByVal testo As String = Nothing)
        quando(Of Form)(Sub(f)
                            If testo IsNot Nothing Then f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).OfType(Of TextBox).First.Text = testo
                            f.DialogResult = If(testo Is Nothing, DialogResult.Yes, DialogResult.OK)
                        End Sub, Function(f) f Is Application.OpenForms(Application.OpenForms.Count - 1))
    End Sub

    Private Shared Function voce(ByVal lv As ListView, ByVal nome As String) As ListViewItem
        Return lv.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = nome)
    End Function

    ''' <summary>
    ''' Online > Download avanzato lists the device's /log, enters conf by a double click, downloads a file into
    ''' the project folder, uploads one from it, makes and deletes a folder, and Modifica sends back what the
    ''' editor saved.
    ''' </summary>
    <Fact>
    Public Sub DownloadAvanzato_ListaCartellaScaricaInviaCreaEliminaModifica()
        Using d As New DispositivoTWS("--http 0 --ftp 0")
            File.WriteAllText(Path.Combine(d.Radice, "log", "conf", "leggimi.txt"), "uno")
            Dim t As TWS = progetto(d)
            File.WriteAllText(Path.Combine(t.CartellaProgetto, "locale.txt"), "due")
            Dim lista As String = Nothing, cartella As String = Nothing
            quando(Of Finestre.frmDownloadAvanzato)(
                Sub(frm)
                    Dim lv = DirectCast(frm.Controls.Find("lvFTP", True)(0), ListView)
                    Dim bottone = Function(n As String) DirectCast(frm.Controls.Find(n, True)(0), Button)
                    ' each step waits for the client's work, and what its end starts (the list read again), to be done;
                    ' the steps start once the form's Load (whose status window waits for the first list) has returned
                    Dim cliente = DirectCast(GetType(Finestre.frmDownloadAvanzato).GetField("_mClientFtp", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Landador.FTP.ClientFTP)
                    Dim attendi = Sub()
                                      Dim fermo As Integer = 0
                                      Do While fermo < 10
                                          Application.DoEvents() : Threading.Thread.Sleep(20)
                                          fermo = If(cliente.IsRunning, 0, fermo + 1)
                                      Loop
                                  End Sub
                    lista = String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ":" & i.SubItems(1).Text))
                    voce(lv, "conf").Selected = True
                    GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lv, {EventArgs.Empty})
                    attendi()
                    cartella = frm.Controls.Find("lblPWD", True)(0).Text
                    voce(lv, "leggimi.txt").Selected = True
                    bottone("btnDownload").PerformClick()
                    attendi()
                    Dim exp = DirectCast(frm.Controls.Find("expBrowser", True)(0), Landador.Controlli.ExpBrowser)
                    exp.ExpListItems.Cast(Of ListViewItem).First(Function(i) i.Text.StartsWith("locale")).Selected = True
                    bottone("btnUpload").PerformClick()
                    attendi()
                    conferma("nuova")
                    bottone("btnCreaCartellaFTP").PerformClick()
                    attendi()
                    Assert.True(Directory.Exists(Path.Combine(d.Radice, "log", "conf", "nuova")))
                    voce(lv, "nuova").Selected = True
                    conferma()
                    bottone("btnEliminaFTP").PerformClick()
                    attendi()
                    lv.SelectedItems.Clear()
                    voce(lv, "leggimi.txt").Selected = True
                    quando(Of Finestre.frmEditFile)(Sub(ed)
                                                        ed.Controls.Find("txtFile", True)(0).Text = "tre"
                                                        DirectCast(ed.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                                    End Sub)
                    bottone("btnModificaFTP").PerformClick()
                    attendi()
                    frm.Close()
                End Sub, Function(frm) frm.Controls.Find("lblPWD", True)(0).Text.StartsWith("/") AndAlso
                             Not New StackTrace().GetFrames().Any(Function(x) x.GetMethod().Name = "OnLoad"))
            modMain.FormMain.miOnlineDownloadAvanzato.PerformClick()
            Assert.Equal("..:DIR,conf:DIR", lista)
            Assert.Equal("/log/conf", cartella)
            Assert.Equal("uno", File.ReadAllText(Path.Combine(t.CartellaProgetto, "leggimi.txt")))
            Assert.Equal("due", File.ReadAllText(Path.Combine(d.Radice, "log", "conf", "locale.txt")))
            Assert.False(Directory.Exists(Path.Combine(d.Radice, "log", "conf", "nuova")))
            Assert.Equal("tre", File.ReadAllText(Path.Combine(d.Radice, "log", "conf", "leggimi.txt")).Trim())
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' File > Apri ZTWS, its OK grey until the boxes are filled, given the device's address, timeout, FTP port, user
    ''' and password in the boxes their captions name, takes /log/conf/CONFIG.zip and opens the project it holds, in a
    ''' folder of its name in the projects folder chosen; where the device holds none (its "550 ..."), the log says
    ''' that the configuration is not there and nothing opens.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ApriZTWS_ConfigZipApertoComeProgetto(ByVal sulDispositivo As Boolean)
        Dim progetti As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "progetti_" & System.Guid.NewGuid.ToString("N"))).FullName
        Dim okAllInizio As Boolean = True
        Using d As New DispositivoTWS("--http 0 --ftp 0")
            Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS4)
            t.Salva(t.FileProgetto)
            If sulDispositivo Then
                Dim zip As New C1.C1Zip.C1ZipFile(Path.Combine(d.Radice, "log", "conf", "CONFIG.zip"), True)
                zip.Entries.AddFolder(t.CartellaProgetto, "*.*", True)
                zip.Close()
            End If
            modMain.Init()
            GetType(Finestre.frmMain).GetMethod("caricaIconeTV", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(modMain.FormMain, Nothing)
            quando(Of Finestre.frmApriDaTarget)(
                Sub(frm)
                    Dim ok = DirectCast(frm.Controls.Find("btnOK", True)(0), Button)
                    okAllInizio = ok.Enabled
                    frm.Controls.Find("lblCartellaProgetti", True)(0).Text = progetti
                    For Each v In {({"Address", "127.0.0.1"}), ({"Timeout", "5000"}), ({"User", "user"}), ({"Password", "123456"})}
                        Dim box As Control = accanto(frm, v(0))
                        If box IsNot Nothing Then box.Text = v(1)
                    Next
                    DirectCast(frm.Controls.Find("txtFtpPort", True)(0), NumericUpDown).Value = d.PortaFtp
                    If ok.Enabled Then ok.PerformClick()
                    If frm.DialogResult = DialogResult.None Then frm.Close()
                End Sub)
            modMain.FormMain.miFileApriZTWS.PerformClick()
        End Using
        Dim aperto As TWS = modMain.PlcTWS
        modMain.PlcTWS = Nothing
        Assert.False(okAllInizio)
        If Not sulDispositivo Then
            Assert.Null(aperto)
            Assert.EndsWith(vbTab & "Configurazione non presente", File.ReadAllLines(Config.FileLog).Last())
            Return
        End If
        Assert.Equal(TWS.TargetType.Z_TWS4, aperto.Target)
        Assert.Equal(Path.Combine(progetti, "Cpu", "Cpu.znet"), aperto.FileProgetto)
    End Sub

    ''' <summary>Online > Upload zip to target sends the project folder as CONFIG.zip to the device's /log/conf/.</summary>
    <Fact>
    Public Sub UploadZip_ProgettoInLogConf()
        Using d As New DispositivoTWS("--http 0 --ftp 0")
            progetto(d)
            Dim finestra As IntPtr = modMain.FormMain.Handle ' the background operations report to the main form's window
            modMain.FormMain.miOnlineUploadZipToTarget.PerformClick()
            Dim zip As New C1.C1Zip.C1ZipFile(Path.Combine(d.Radice, "log", "conf", "CONFIG.zip"))
            Assert.Contains("Cpu.znet", zip.Entries.Cast(Of C1.C1Zip.C1ZipEntry).Select(Function(e) e.FileName))
            zip.Close()
        End Using
        modMain.PlcTWS = Nothing
    End Sub

End Class
