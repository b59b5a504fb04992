Imports System.IO
Imports System.Threading
Imports EVLETIX.HTML
Imports ZNET.HTML
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The web page editor as ZNET opens it (Startup.GetHTLMForm on the project folder): pages written to
''' HTML, page files saved and reopened, elements copied, pasted and deleted on the design surface.
''' </summary>
Public Class EditorWebTests

    ''' <summary>Runs body on its own STA thread, as the program's UI thread is.</summary>
    Private Shared Sub SuSta(ByVal body As Action)
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    errore = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If errore IsNot Nothing Then Throw New Exception(errore.ToString())
    End Sub

    ''' <summary>Opens the editor on a new Z-NET project folder, with its variable list read.</summary>
    Private Shared Function Apri(ByVal cartella As String) As frmHTMLMain
        Dim f As frmHTMLMain = Startup.GetHTLMForm(cartella)
        modMain.mVarZNET = New DatiZNET()
        Return f
    End Function

    Private Shared Function NuovaCartella() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "znethtml_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Shared Function Etichetta(ByVal testo As String, ByVal x As Integer, ByVal y As Integer) As jLabel
        Dim l As New jLabel()
        l.Label = testo
        l.Left = x
        l.Top = y
        Return l
    End Function

    <Fact>
    Public Sub GeneraHTML_ScriveIndexConGliElementiEIlMenuDellePagine()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      Dim home As New Page(TipoPagina.Vuota)
                      home.Nome = "Impianto"
                      home.IsHome = True
                      home.Oggetti.Add(Etichetta("Pressione", 40, 60))
                      Dim altra As New Page(TipoPagina.Vuota)
                      altra.Nome = "Pompe"
                      modMain.Progetto.Pagine.Add(home)
                      modMain.Progetto.Pagine.Add(altra)

                      Assert.True(modMain.Progetto.GeneraHTML())

                      Dim html As String = Path.Combine(cartella, "ProgettoHTML", "HTML")
                      Dim index As String = File.ReadAllText(Path.Combine(html, "index.html"))
                      Assert.Contains("<TITLE>Impianto</TITLE>", index)
                      Assert.Contains("<PARAM NAME=""N_LABEL"" VALUE=""1"">", index)
                      Assert.Contains("<PARAM NAME=""LABEL_TEXT0"" VALUE=""Pressione"">", index)
                      Assert.Contains("<PARAM NAME=""LABEL_X0"" VALUE=""40"">", index)
                      Assert.Contains("<A href=""Pompe.html"">Pompe</A>", index)
                      Assert.Contains("<A href=""index.html"">Impianto</A>", File.ReadAllText(Path.Combine(html, "Pompe.html")))
                      Assert.True(File.Exists(Path.Combine(html, "Stile.css")))
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    <Fact>
    Public Sub GeneraHTML_PaginaWebcam_RiempieIlModelloEScriveLoScript()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      Dim home As New Page(TipoPagina.Vuota)
                      home.Nome = "Home"
                      home.IsHome = True
                      Dim cam As New Page(TipoPagina.Webcam)
                      cam.Nome = "Telecamere"
                      Dim w As New jWebcamImages()
                      w.Image1Path = "http://127.0.0.1/cam1.jpg"
                      w.Image1Desc = "Ingresso"
                      w.TimeRefresh = 7
                      cam.Oggetti.Add(w)
                      modMain.Progetto.Pagine.Add(home)
                      modMain.Progetto.Pagine.Add(cam)

                      Assert.True(modMain.Progetto.GeneraHTML())

                      Dim html As String = Path.Combine(cartella, "ProgettoHTML", "HTML")
                      Dim pagina As String = File.ReadAllText(Path.Combine(html, "Telecamere.html"))
                      Assert.Contains("var webcamImmagini = [""http://127.0.0.1/cam1.jpg""", pagina)
                      Assert.Contains("var webcamRefresh = 7;", pagina)
                      Assert.Contains(">Ingresso<", pagina)
                      Assert.DoesNotContain("<%", pagina)
                      Assert.Contains("function webcamAvvia", File.ReadAllText(Path.Combine(html, "webcam_funct.js")))
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    <Fact>
    Public Sub PaginaSalvata_SiRiapreConGliStessiElementi()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim p As New Page(TipoPagina.Vuota)
                  p.Nome = "Quadro"
                  p.BackColor = Color.LightYellow
                  p.Oggetti.Add(Etichetta("Livello", 10, 20))
                  Dim img As New jImage()
                  img.Left = 100 : img.Top = 120
                  p.Oggetti.Add(img)
                  Dim led As New jLed()
                  led.Left = 200 : led.Top = 40
                  p.Oggetti.Add(led)
                  Dim file As String = Path.Combine(cartella, "Quadro.zPAG")
                  p.Save(file)

                  Dim r As Page = Landador.Configurazione.UserSettingsBase.Restore(Of Page)(file)
                  Directory.Delete(cartella, True)

                  Assert.Equal("Quadro", r.Nome)
                  Assert.Equal(Color.LightYellow.ToArgb(), r.BackColor.ToArgb())
                  Assert.Equal(3, r.Oggetti.Count)
                  Assert.Equal("Livello", CType(r.Oggetti(0), jLabel).Label)
                  Assert.Equal(120, r.Oggetti(1).Top)
                  ' each element gets its design control back when the page opens
                  Assert.IsType(Of ctlLabel)(Metodi.selectApplet(r.Oggetti(0)))
                  Assert.IsType(Of ctlImage)(Metodi.selectApplet(r.Oggetti(1)))
                  Assert.IsType(Of ctlLed)(Metodi.selectApplet(r.Oggetti(2)))
              End Sub)
    End Sub

    <Fact>
    Public Sub CopiaIncollaElimina_SullaPaginaAggiornanoGliElementi()
        SuSta(Sub()
                  Dim p As New Page(TipoPagina.Vuota)
                  p.Nome = "Copie"
                  p.Oggetti.Add(Etichetta("Uno", 30, 30))
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      modMain.DimensioneGriglia = New Size(10, 10)
                      modMain.Progetto.Pagine.Add(p)
                      Dim nodo As New TreeNode(p.Nome)
                      nodo.Tag = p
                      f.tv.Nodes(0).Nodes.Add(nodo)
                      f.tv.SelectedNode = nodo
                      Dim pag As ctlPagina = f.apriPagina(p)
                      Dim el As Control = pag.Controls(0)
                      pag.Overlay.SelectControl(el, True)
                      Assert.Same(CType(el, ctlBase).JObject, f.PG.SelectedObject)

                      pag.Overlay.Copy()
                      pag.Overlay.Paste()

                      Assert.Equal(2, p.Oggetti.Count)
                      Dim copia As jLabel = CType(p.Oggetti(1), jLabel)
                      Assert.Equal("Uno", copia.Label)
                      Assert.Equal(40, copia.Left)
                      Assert.Equal(40, copia.Top)
                      Assert.NotSame(p.Oggetti(0), copia)

                      pag.Overlay.Delete()
                      Assert.Equal(1, p.Oggetti.Count)
                      Assert.Same(pag, pag.Overlay.SelectedControl)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

End Class
