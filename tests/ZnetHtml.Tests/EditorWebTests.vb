Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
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
        ' The body runs on another thread, so an exception it throws cannot reach the xUnit thread
        ' directly; it is kept here and raised again once the thread has ended.
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    errore = ex
                                End Try
                            End Sub)
        ' The apartment state can only be set before Start. Windows Forms expects an STA thread
        ' for its dialogs, drag and drop and other OLE features, and the tests below use these.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ' Join waits without a time limit, so every dialog a test opens has to be closed by one of
        ' the test's timers or the test never returns.
        t.Join()
        ' ToString carries the type, message and stack trace of the failure on the STA thread,
        ' including failed Asserts, into the message xUnit reports.
        If errore IsNot Nothing Then Throw New Exception(errore.ToString())
    End Sub

    ''' <summary>Opens the editor on a new Z-NET project folder, with its variable list read.</summary>
    Private Shared Function Apri(ByVal cartella As String) As frmHTMLMain
        ' The tests read modMain.Progetto straight after this call, so the project the form opens
        ' on the folder is reached through that shared module state and not through the form.
        Dim f As frmHTMLMain = Startup.GetHTLMForm(cartella)
        ' The variable list is replaced after the form is built, so each test starts from an empty
        ' list. Tests that bind variables put DatiImpianto here instead. modMain is shared by
        ' every test, and the assembly-level CollectionBehavior keeps tests from running at once.
        modMain.mVarZNET = New DatiZNET()
        Return f
    End Function

    Private Shared Function NuovaCartella() As String
        ' A GUID in "N" form (32 hex digits, no hyphens) gives each test its own folder under the
        ' temp path. The returned path ends with the directory separator.
        Dim d As String = Path.Combine(Path.GetTempPath(), "znethtml_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Shared Function Etichetta(ByVal testo As String, ByVal x As Integer, ByVal y As Integer) As jLabel
        ' A plain label at x, y. The GeneraHTML tests look for these coordinates among the written
        ' parameters, for example LABEL_X0 = 40.
        Dim l As New jLabel()
        l.Label = testo
        l.Left = x
        l.Top = y
        Return l
    End Function

    ''' <summary>A Z-NET project with one module and the three variables the pages bind.</summary>
    Private Shared Function DatiImpianto() As DatiZNET
        ' Exactly one module, so a variable chooser or generator that walks Moduli finds the three
        ' names the pages bind.
        Dim d As New DatiZNET()
        Dim m As New Modulo()
        m.Tipo = "Z4AI"
        ' Each triple is name, address and type, in the order the next line assigns them.
        For Each v As String() In {New String() {"Pressione", "40001", "INT"}, New String() {"Livello", "40002", "FLOAT"}, New String() {"Pompa1", "40003", "BIT"}}
            Dim vz As New VariabileZNET()
            vz.VarName = v(0) : vz.VarAddress = v(1) : vz.VarType = v(2)
            m.Variabili.Add(vz)
        Next
        d.Moduli.Add(m)
        Return d
    End Function

    Private Shared Function Legata(ByVal o As ObjectBase, ByVal nome As String, ByVal indirizzo As String) As ObjectBase
        ' VarName is the variable's name and VarLabel its address string, as DuePagine passes
        ' "40003" for Pompa1. The same object is returned so it can be added inline.
        o.Variabile = New Variabile() With {.VarName = nome, .VarLabel = indirizzo}
        Return o
    End Function

    ''' <summary>Two pages, Impianto (the home page: a LED and a toggle) and Pompe (a toggle), all bound.</summary>
    Private Shared Sub DuePagine()
        ' The variable list is set first, so the names bound below exist in it.
        modMain.mVarZNET = DatiImpianto()
        Dim home As New Page(TipoPagina.Vuota)
        home.Nome = "Impianto"
        home.IsHome = True
        home.Oggetti.Add(Legata(New jLed(), "Pompa1", "40003"))
        home.Oggetti.Add(Legata(New jButtonToggle(), "Pressione", "40001"))
        Dim pompe As New Page(TipoPagina.Vuota)
        pompe.Nome = "Pompe"
        pompe.Oggetti.Add(Legata(New jButtonToggle(), "Livello", "40002"))
        ' Pages go in at index 0 (Impianto) and index 1 (Pompe). The tests reach them by these
        ' positions, both in Pagine and in the tree under f.tv.Nodes(0).
        modMain.Progetto.Pagine.Add(home)
        modMain.Progetto.Pagine.Add(pompe)
        ' HomePage is set by name as well as through IsHome on the page itself.
        modMain.Progetto.HomePage = home.Nome
    End Sub

    ''' <summary>Clicks the toolbar button with the given text, as the user does.</summary>
    Private Shared Sub Clicca(ByVal c As Control, ByVal testo As String)
        ' Depth-first search through every nested control. Only the top-level items of each
        ' ToolStrip are compared, not items inside drop-downs.
        For Each figlio As Control In c.Controls
            If TypeOf figlio Is ToolStrip Then
                For Each voce As ToolStripItem In CType(figlio, ToolStrip).Items
                    ' Return leaves only the current level of the recursion; the caller's loop
                    ' then goes on to its next child control.
                    If voce.Text = testo Then voce.PerformClick() : Return
                Next
            End If
            Clicca(figlio, testo)
        Next
    End Sub

    ''' <summary>Clicks the item with the given text of the tree's context menu, on the given node.</summary>
    Private Shared Sub MenuAlbero(ByVal f As frmHTMLMain, ByVal nodo As TreeNode, ByVal voce As String)
        ' The node is selected before the menu opens, so the menu's handlers act on that page.
        f.tv.SelectedNode = nodo
        Dim menu As ContextMenuStrip = f.tv.ContextMenuStrip
        ' Showing the menu raises its opening events before the click, as a right-click on the
        ' tree does.
        menu.Show(f.tv, New Point(10, 10))
        ' First throws when no item has this text, which fails the test.
        menu.Items.Cast(Of ToolStripItem)().First(Function(v) v.Text = voce).PerformClick()
        menu.Close()
    End Sub

    ''' <summary>The two pages saved with Salva, then the editor started again on the folder.</summary>
    Private Shared Function DuePagineRiaperte(ByVal cartella As String) As frmHTMLMain
        ' Apri resets mVarZNET, and DuePagine then fills it again, so the saved pages are bound to
        ' names that exist.
        Dim f As frmHTMLMain = Apri(cartella)
        DuePagine()
        ' Salva writes the project into the folder, and the first form is disposed before a new
        ' one reads it back.
        Clicca(f, "Salva")
        f.Dispose()
        ' Apri is not used for the reopened form, so mVarZNET keeps the list DuePagine set.
        Return Startup.GetHTLMForm(cartella)
    End Function

    ''' <summary>
    ''' Saves the two pages and reopens the folder, then checks the page count, the home page name,
    ''' each object's bound variable and the LED's colours.
    ''' </summary>
    <Fact>
    Public Sub ProgettoSalvato_SiRiapreConLePagineEGliOggettiLegati()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      Dim pagine As PageCollection = modMain.Progetto.Pagine
                      Assert.Equal(2, pagine.Count)
                      Assert.Equal("Impianto", modMain.Progetto.HomePage)
                      ' Index 0 of the first page is the jLed, because DuePagine added it before
                      ' the toggle.
                      Dim led As jLed = CType(pagine(0).Oggetti(0), jLed)
                      Assert.Equal("Pompa1", led.Variabile.VarName)
                      ' a LED nobody coloured keeps its colours through the file
                      Assert.Equal("008000", Metodi.GetHexColor(led.ON_Color))
                      Assert.Equal("FF0000", Metodi.GetHexColor(led.OFF_Color))
                      Assert.Equal("Pressione", pagine(0).Oggetti(1).Variabile.VarName)
                      Assert.Equal("Livello", pagine(1).Oggetti(0).Variabile.VarName)
                  Finally
                      ' The Finally runs even when an Assert throws, so the form is released and
                      ' the temp folder removed in every case.
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' Removes Pompe through the tree's context menu, then checks the tree at once, and the project
    ''' after Salva and a reopen.
    ''' </summary>
    <Fact>
    Public Sub RimuoviPag_ToglieIlNodoELaPaginaSalvata()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      ' Rimuovi pag on the node of Pompe
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(1), "Rimuovi pag")

                      ' f.tv.Nodes(0) is the project's root node; its children are the pages, in
                      ' Pagine order.
                      Assert.Equal({"Impianto"}, f.tv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                      Clicca(f, "Salva")
                      f.Dispose()
                      ' The new form reads the project from disk, so only a removal that was saved
                      ' shows here.
                      f = Startup.GetHTLMForm(cartella)
                      Assert.Equal({"Impianto"}, modMain.Progetto.Pagine.Cast(Of Page).Select(Function(p) p.Nome).ToArray())
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' With both pages open in tabs and Impianto's tab in front, removing Impianto has to bring
    ''' Pompe's tab into view.
    ''' </summary>
    <Fact>
    Public Sub RimuoviPag_SullaPrimaSchedaAperta_MostraLaPaginaRimasta()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      ' The form is shown because a child control reports Visible as False while
                      ' its form is hidden, and the final Assert reads Visible.
                      f.Show()
                      ' both pages opened, then the first tab (Impianto) brought to the front again
                      Dim nodi As TreeNodeCollection = f.tv.Nodes(0).Nodes
                      MenuAlbero(f, nodi(0), "Apri page")
                      MenuAlbero(f, nodi(1), "Apri page")
                      ' Opening Pompe makes its tab active; the tab's Tag holds the page control,
                      ' kept here to check after the removal.
                      Dim pompe As Control = CType(f.sdm.ActiveTabbedDocument.Tag, Control)
                      MenuAlbero(f, nodi(0), "Apri page")

                      MenuAlbero(f, nodi(0), "Rimuovi pag")

                      ' This holds only if the removal of the active tab switched the display to
                      ' the tab that is left.
                      Assert.True(pompe.Visible, "the page left open is not shown")
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    <Fact>
    Public Sub Scarica_SulDispositivoSenzaFileDiVersione_CaricaLePagineEPoiLaVersione()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim radice As String = NuovaCartella()
                  ' the device's FTP side (stubs/tws-ftp) on 127.0.0.1:21, where the editor's client connects
                  Dim psi As New ProcessStartInfo("/usr/bin/python3", """" & PercorsoStub() & """ """ & radice & """ --porta 21")
                  psi.UseShellExecute = False
                  psi.RedirectStandardOutput = True
                  Dim tws As Process = Process.Start(psi)
                  Dim f As frmHTMLMain = Apri(cartella)
                  ' the transfer reports to the window's thread, as it does once the editor is shown
                  Dim h As IntPtr = f.Handle
                  ' answers "No" to the questions (the zip copy) as soon as they show
                  Dim risposte As New Windows.Forms.Timer With {.Interval = 100}
                  ' The Windows Forms timer ticks on this STA thread. It can still fire while the
                  ' download waits in a modal box, because the modal box runs its own message
                  ' loop.
                  AddHandler risposte.Tick, Sub()
                                                For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                    ' BeginInvoke sets DialogResult after the tick
                                                    ' handler has finished going through the list;
                                                    ' setting DialogResult on a modal form closes it
                                                    ' with that answer.
                                                    If d.GetType().Name = "MessageBoxForm" Then d.BeginInvoke(Sub() d.DialogResult = DialogResult.No)
                                                Next
                                            End Sub
                  Try
                      Assert.True(tws.StandardOutput.ReadLineAsync().Wait(10000), "the FTP stand-in did not start")
                      DuePagine()
                      ' The device address and credentials the editor's FTP client uses for
                      ' Scarica.
                      modMain.Progetto.IndirizzoTWS = "127.0.0.1"
                      modMain.Progetto.NomeUtente = "admin"
                      modMain.Progetto.Password = "admin"
                      ' The timer starts only now, just before the click, so it answers only the
                      ' boxes that Scarica raises.
                      risposte.Start()

                      ' The asserts below read the files right away, so they rely on the transfer
                      ' having ended by the time the click returns.
                      Clicca(f, "Scarica")

                      Dim web As String = Path.Combine(radice, "WEB")
                      ' The home page Impianto arrives as index.html and Pompe under its own name.
                      ' The zip is absent because the copy question was answered No.
                      Assert.True(File.Exists(Path.Combine(web, "index.html")))
                      Assert.True(File.Exists(Path.Combine(web, "Pompe.html")))
                      Assert.True(File.Exists(Path.Combine(web, "HTMLVERS.ini")))
                      Assert.False(File.Exists(Path.Combine(web, "htmlProject.zip")))
                  Finally
                      risposte.Dispose()
                      tws.Kill()
                      f.Dispose()
                      Directory.Delete(cartella, True)
                      Directory.Delete(radice, True)
                  End Try
              End Sub)
    End Sub

    Private Shared Function PercorsoStub() As String
        ' Climbs from the test output folder through its parents until one holds
        ' stubs/tws-ftp/tws_ftp.py, then returns that file's full path.
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(d.FullName, "stubs", "tws-ftp", "tws_ftp.py"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "stubs", "tws-ftp", "tws_ftp.py")
    End Function

    ''' <summary>
    ''' Generates HTML for two label pages and checks the applet parameters, the links between the
    ''' pages, the quote escaping and the style sheet.
    ''' </summary>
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
                      altra.Oggetti.Add(Etichetta("Tubo 3/4""", 40, 60))
                      modMain.Progetto.Pagine.Add(home)
                      modMain.Progetto.Pagine.Add(altra)

                      ' GeneraHTML returns True on success and writes into ProgettoHTML\HTML
                      ' inside the project folder.
                      Assert.True(modMain.Progetto.GeneraHTML())

                      Dim html As String = Path.Combine(cartella, "ProgettoHTML", "HTML")
                      Dim index As String = File.ReadAllText(Path.Combine(html, "index.html"))
                      ' The home page is written as index.html and titled with the page's name.
                      ' N_LABEL is the label count, and each label's parameters end in its index
                      ' from 0.
                      Assert.Contains("<TITLE>Impianto</TITLE>", index)
                      Assert.Contains("<PARAM NAME=""N_LABEL"" VALUE=""1"">", index)
                      Assert.Contains("<PARAM NAME=""LABEL_TEXT0"" VALUE=""Pressione"">", index)
                      Assert.Contains("<PARAM NAME=""LABEL_X0"" VALUE=""40"">", index)
                      ' Each page links to the others: index.html links to Pompe.html, and
                      ' Pompe.html links back to index.html under the home page's name.
                      Assert.Contains("<A href=""Pompe.html"">Pompe</A>", index)
                      Dim pompe As String = File.ReadAllText(Path.Combine(html, "Pompe.html"))
                      Assert.Contains("<A href=""index.html"">Impianto</A>", pompe)
                      ' A double quote in the text is escaped, so the parameter keeps the whole text.
                      Assert.Contains("<PARAM NAME=""LABEL_TEXT0"" VALUE=""Tubo 3/4&quot;"">", pompe)
                      ' The style sheet is written next to the pages.
                      Assert.True(File.Exists(Path.Combine(html, "Stile.css")))
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' Checks that image objects, multi-images and a page background are written as resized copies
    ''' that the HTML names.
    ''' </summary>
    <Fact>
    Public Sub GeneraHTML_ImmagineEMultiImmagine_ScriveLeImmaginiRidimensionateNellHTML()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      ' a 40x40 picture outside the project, which the Image object copies into Images
                      Dim png As String = Path.Combine(cartella, "pompa.png")
                      ' The Using disposes the bitmap once it is saved, so the file can later be
                      ' copied and deleted.
                      Using b As New Bitmap(40, 40)
                          b.Save(png, Imaging.ImageFormat.Png)
                      End Using
                      Dim home As New Page(TipoPagina.Vuota)
                      home.Nome = "Impianto"
                      home.IsHome = True
                      home.Oggetti.Add(New jImage() With {.Image = png})
                      Dim multi As New jMultiImage()
                      ' The multi-image names the picture by file name alone, as it sits in Images
                      ' after the jImage above copied it there.
                      multi.Images.Add(New jMultiImage.ValoreImmagine(1, 5, "pompa.png", True))
                      home.Oggetti.Add(Legata(multi, "Pompa1", "40003"))
                      ' a page background chosen outside the project: copied into Images and kept by its name
                      Dim sfondo As String = Path.Combine(cartella, "sfondo.png")
                      Using b As New Bitmap(30, 20)
                          b.Save(sfondo, Imaging.ImageFormat.Png)
                      End Using
                      ' Setting Image copies the file at once: the source is deleted on the next
                      ' line, yet the copy in Images remains and the property holds only the bare
                      ' name.
                      home.Image = sfondo
                      File.Delete(sfondo)
                      Assert.Equal("sfondo.png", home.Image)
                      Assert.True(File.Exists(Path.Combine(cartella, "ProgettoHTML", "Images", "sfondo.png")))
                      ' The variable list is set so that Pompa1, bound to the multi-image, is
                      ' found when the HTML is generated.
                      modMain.mVarZNET = DatiImpianto()
                      modMain.Progetto.Pagine.Add(home)

                      Assert.True(modMain.Progetto.GeneraHTML())

                      Dim html As String = Path.Combine(cartella, "ProgettoHTML", "HTML")
                      ' The 30x20 background is written as sfondo_<page name>.png, resized to the
                      ' page's own Width and Height.
                      Using b As New Bitmap(Path.Combine(html, "sfondo_Impianto.png"))
                          Assert.Equal(New Size(home.Width, home.Height), b.Size)
                      End Using
                      Dim index As String = File.ReadAllText(Path.Combine(html, "index.html"))
                      For Each nome As String In {"IMAGE_FILE0", "MULTIMAGE_FILE0-0"}
                          ' The regular expression captures the VALUE text up to the next double
                          ' quote, which is the file name the HTML uses for that image.
                          Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(index, "NAME=""" & nome & """ VALUE=""([^""]+)""")
                          Assert.True(m.Success, nome)
                          Using b As New Bitmap(Path.Combine(html, m.Groups(1).Value))
                              ' Both images come from the same 40x40 picture, and each written
                              ' copy is 200x100.
                              Assert.Equal(New Size(200, 100), b.Size)
                          End Using
                      Next
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A webcam page is generated from its template, with the image address, description and
    ''' refresh time filled in, and the script and default image are copied beside it.
    ''' </summary>
    <Fact>
    Public Sub GeneraHTML_PaginaWebcam_RiempieIlModelloEScriveLoScript()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      Dim home As New Page(TipoPagina.Vuota)
                      home.Nome = "Home"
                      home.IsHome = True
                      ' A page made with TipoPagina.Webcam already holds a jWebcamImages as object
                      ' 0, which the cast on the next line relies on.
                      Dim cam As New Page(TipoPagina.Webcam)
                      cam.Nome = "Telecamere"
                      Dim w As jWebcamImages = CType(cam.Oggetti(0), jWebcamImages)
                      w.Image1Path = "http://127.0.0.1/cam1.jpg"
                      w.Image1Desc = "Ingresso"
                      w.TimeRefresh = 7
                      modMain.Progetto.Pagine.Add(home)
                      modMain.Progetto.Pagine.Add(cam)

                      Assert.True(modMain.Progetto.GeneraHTML())

                      Dim html As String = Path.Combine(cartella, "ProgettoHTML", "HTML")
                      Dim pagina As String = File.ReadAllText(Path.Combine(html, "Telecamere.html"))
                      ' The settings appear as JavaScript values in the page: the image addresses
                      ' as an array and TimeRefresh 7 as webcamRefresh.
                      Assert.Contains("var webcamImmagini = [""http://127.0.0.1/cam1.jpg""", pagina)
                      Assert.Contains("var webcamRefresh = 7;", pagina)
                      Assert.Contains(">Ingresso<", pagina)
                      ' No "<%" is left in the written page.
                      Assert.DoesNotContain("<%", pagina)
                      Assert.Contains("function webcamAvvia", File.ReadAllText(Path.Combine(html, "webcam_funct.js")))
                      Assert.True(File.Exists(Path.Combine(html, "webcam_default.jpg")))
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A chart page's plot applet is written with its archive, its variable count and each bound
    ''' name.
    ''' </summary>
    <Fact>
    Public Sub GeneraHTML_PaginaGrafico_ScriveLAppletConLaVariabileLegata()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      modMain.mVarZNET = DatiImpianto()
                      ' A page made with TipoPagina.ConGrafico starts with a jPlotGraph as object
                      ' 0.
                      Dim p As New Page(TipoPagina.ConGrafico)
                      p.Nome = "Andamento"
                      p.IsHome = True
                      CType(p.Oggetti(0), jPlotGraph).Variabili.Add(New Variabile() With {.VarName = "Livello", .VarLabel = "40002"})
                      modMain.Progetto.Pagine.Add(p)

                      Assert.True(modMain.Progetto.GeneraHTML())

                      Dim index As String = File.ReadAllText(Path.Combine(cartella, "ProgettoHTML", "HTML", "index.html"))
                      Assert.Contains("archive=""Plot.JAR"">", index)
                      ' N_VARS counts the bound variables, and VAR_NAME_i holds variable i by
                      ' name, from 0.
                      Assert.Contains("<PARAM NAME=""N_VARS"" VALUE=""1"">", index)
                      Assert.Contains("<PARAM NAME=""VAR_NAME_0"" VALUE=""Livello"">", index)
                      Assert.Contains("<PARAM NAME=""H"" VALUE=""560"">", index)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A page file saved with Save and restored keeps its name, colour, objects and positions, and
    ''' each object gets its design control back.
    ''' </summary>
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
                  ' The file is written and restored by the settings library, and the folder is
                  ' deleted before the asserts, so r is checked purely in memory.
                  p.Save(file)

                  Dim r As Page = Landador.Configurazione.UserSettingsBase.Restore(Of Page)(file)
                  Directory.Delete(cartella, True)

                  Assert.Equal("Quadro", r.Nome)
                  ' ToArgb compares only the colour value; Color equality also compares whether
                  ' the colour is a named one, which a restored colour need not be.
                  Assert.Equal(Color.LightYellow.ToArgb(), r.BackColor.ToArgb())
                  Assert.Equal(3, r.Oggetti.Count)
                  Assert.Equal("Livello", CType(r.Oggetti(0), jLabel).Label)
                  ' The objects keep their order: index 1 is the jImage placed at Top 120.
                  Assert.Equal(120, r.Oggetti(1).Top)
                  ' each element gets its design control back when the page opens
                  Assert.IsType(Of ctlLabel)(Metodi.selectApplet(r.Oggetti(0)))
                  Assert.IsType(Of ctlImage)(Metodi.selectApplet(r.Oggetti(1)))
                  Assert.IsType(Of ctlLed)(Metodi.selectApplet(r.Oggetti(2)))
              End Sub)
    End Sub

    ''' <summary>
    ''' Nine variables are given to each graph type, and the legend label for the eighth still shows
    ''' V8.
    ''' </summary>
    <Fact>
    Public Sub GraficiTrendEPlot_ConNoveVariabili_SiApronoConLePrimeOttoInLegenda()
        SuSta(Sub()
                  Dim trend As New jTrendGraph()
                  Dim plot As New jPlotGraph()
                  For i As Integer = 1 To 9
                      trend.Variabili.Add(New Variabile() With {.VarName = "V" & i})
                      plot.Variabili.Add(New Variabile() With {.VarName = "V" & i})
                  Next
                  ' selectApplet builds the design control that matches the object's type.
                  Dim t As ctlTrendGraph = CType(Metodi.selectApplet(trend), ctlTrendGraph)
                  Dim p As ctlPlotGraph = CType(Metodi.selectApplet(plot), ctlPlotGraph)
                  ' Only the plot control is refreshed before its label is read; the trend control
                  ' is read just as it was built.
                  p.Refresh()
                  Assert.Equal("V8", t.lblVar8.Text)
                  Assert.Equal("V8", p.lblVar8.Text)
              End Sub)
    End Sub

    ''' <summary>
    ''' Choosing in the file dialog the init file already in the HTML folder keeps the file as it is
    ''' and stores only its name.
    ''' </summary>
    <Fact>
    Public Sub FileIniziale_RisceltoNellaCartellaHTML_RestaNelProgetto()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  ' The init file is placed inside the generated HTML folder before the dialog
                  ' opens, so the dialog picks a file already in its destination.
                  Dim ini As String = Path.Combine(cartella, "ProgettoHTML", "HTML", "viewsettings.ini")
                  Directory.CreateDirectory(Path.GetDirectoryName(ini))
                  File.WriteAllText(ini, "x=1")
                  ' picks in the file dialog the copy already in the HTML folder, as the user does
                  Dim dialogo As New Windows.Forms.Timer With {.Interval = 100}
                  AddHandler dialogo.Tick, Sub()
                                               ' Any visible form other than frmInitFile and the
                                               ' main window is taken to be the file dialog. The
                                               ' timer is stopped at once so the dialog is handled
                                               ' only once.
                                               For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso TypeOf x IsNot frmInitFile AndAlso TypeOf x IsNot frmHTMLMain).ToList()
                                                   dialogo.Stop()
                                                   For Each c As ComboBox In d.Controls.OfType(Of ComboBox)()
                                                       c.Text = ini
                                                   Next
                                                   ' First throws if no button's text contains "Open",
                                                   ' which surfaces as an exception from the tick.
                                                   d.Controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Open")).PerformClick()
                                               Next
                                           End Sub
                  Dim fi As New frmInitFile("")
                  Try
                      fi.Show()
                      dialogo.Start()
                      ' btnSfoglia opens the file dialog modally; the timer fills it in and
                      ' confirms it while this call waits.
                      fi.btnSfoglia.PerformClick()
                      ' Only the file name is kept, and the content is still "x=1", so the file
                      ' was neither replaced nor removed.
                      Assert.Equal("viewsettings.ini", fi.File)
                      Assert.Equal("x=1", File.ReadAllText(ini))
                  Finally
                      dialogo.Dispose()
                      fi.Dispose()
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A module of type ZDAQPID makes the variable chooser list a ZDAQ module too, after it.
    ''' </summary>
    <Fact>
    Public Sub SceltaVariabile_ModuloIlCuiTipoApreUnAltro_ElencaEntrambi()
        SuSta(Sub()
                  Dim d As DatiZNET = DatiImpianto()
                  ' The first module's type becomes ZDAQPID, and a second module of type ZDAQ with
                  ' one variable is added.
                  d.Moduli(0).Tipo = "ZDAQPID"
                  Dim m As New Modulo()
                  m.Tipo = "ZDAQ"
                  m.Variabili.Add(New VariabileZNET() With {.VarName = "Portata", .VarAddress = "40010", .VarType = "INT"})
                  d.Moduli.Add(m)
                  modMain.mVarZNET = d
                  ' The chooser is opened for a BarGraph applet; lbModuli has to list both module
                  ' types in Moduli order.
                  Using f As New frmSelVar(tipoApplet.BarGraph)
                      f.Show()
                      Assert.Equal({"ZDAQPID", "ZDAQ"}, f.lbModuli.Items.Cast(Of String)().ToArray())
                  End Using
              End Sub)
    End Sub

    ''' <summary>
    ''' Two variables chosen in frmVarN for a trend graph survive Salva and a reopen, and appear as
    ''' the trend's parameters. A second trend gets its own numbering.
    ''' </summary>
    <Fact>
    Public Sub GraficoTrend_VariabiliScelteNelDialogo_SalvateERiaperteNellHTML()
        SuSta(Sub()
                  Dim p As New Page(TipoPagina.Vuota)
                  p.Nome = "Impianto"
                  p.IsHome = True
                  p.Oggetti.Add(New jTrendGraph())
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  ' An exception thrown in the tick handler would not reach the test thread, so it
                  ' is kept here and checked after the dialog closes.
                  Dim errore As Exception = Nothing
                  ' picks two variables in frmVarN as the user does: Aggiungi, a variable chosen (as the picker's button sets it), Applica; then OK
                  Dim dialogo As New Windows.Forms.Timer With {.Interval = 100}
                  AddHandler dialogo.Tick, Sub()
                                               For Each d As frmVarN In Application.OpenForms.OfType(Of frmVarN)().Where(Function(x) x.Visible).ToList()
                                                   dialogo.Stop()
                                                   Try
                                                       ' Each pair is a name and an address, added in this
                                                       ' order: Pressione, then Livello.
                                                       For Each v As String() In {New String() {"Pressione", "40001"}, New String() {"Livello", "40002"}}
                                                           d.btnAggiungi.PerformClick()
                                                           d.selVar.Variabile = New Variabile() With {.VarName = v(0), .VarLabel = v(1)}
                                                           d.btnApplica.PerformClick()
                                                       Next
                                                       d.btnOK.PerformClick()
                                                   Catch ex As Exception
                                                       errore = ex
                                                       ' Cancel closes the modal dialog, so
                                                       ' SelezioneVariabili returns and Assert.Null can
                                                       ' report the kept error.
                                                       d.DialogResult = DialogResult.Cancel
                                                   End Try
                                               Next
                                           End Sub
                  Try
                      modMain.Progetto.Pagine.Add(p)
                      modMain.Progetto.HomePage = p.Nome
                      ' The node carries the page in its Tag and is selected before the page is
                      ' opened, as the tree does when the user opens a page.
                      Dim nodo As New TreeNode(p.Nome) With {.Tag = p}
                      f.tv.Nodes(0).Nodes.Add(nodo)
                      f.tv.SelectedNode = nodo
                      ' apriPagina opens the page in a tab and returns its page control;
                      ' Controls(0) is the trend's design control.
                      Dim pag As ctlPagina = f.apriPagina(p)
                      dialogo.Start()
                      ' SelezioneVariabili shows frmVarN modally and returns once the timer's OK,
                      ' or Cancel, closes it.
                      CType(pag.Controls(0), ctlBase).SelezioneVariabili()
                      Assert.Null(errore)
                      Clicca(f, "Salva")
                      f.Dispose()

                      f = Startup.GetHTLMForm(cartella)
                      ' The reopened form leaves the list as it finds it, so DatiImpianto is set
                      ' again so that the names resolve when the HTML is generated.
                      modMain.mVarZNET = DatiImpianto()
                      Dim g As jTrendGraph = CType(modMain.Progetto.Pagine(0).Oggetti(0), jTrendGraph)
                      Assert.Equal({"Pressione", "Livello"}, g.Variabili.Cast(Of Variabile).Select(Function(v) v.VarName).ToArray())
                      Assert.True(modMain.Progetto.GeneraHTML())
                      Dim index As String = File.ReadAllText(Path.Combine(cartella, "ProgettoHTML", "HTML", "index.html"))
                      ' N_TRENDVARSi is the count for trend i, and TRENDVARi-j holds variable j of
                      ' trend i, both from 0.
                      Assert.Contains("<PARAM NAME=""N_TRENDVARS0"" VALUE=""2"">", index)
                      Assert.Contains("<PARAM NAME=""TRENDVAR0-0"" VALUE=""Pressione"">", index)
                      Assert.Contains("<PARAM NAME=""TRENDVAR0-1"" VALUE=""Livello"">", index)
                      ' a second trend on the page keeps its own variable names
                      Dim g2 As New jTrendGraph()
                      g2.Variabili.Add(New Variabile() With {.VarName = "Pompa1", .VarLabel = "40003"})
                      modMain.Progetto.Pagine(0).Oggetti.Add(g2)
                      Assert.True(modMain.Progetto.GeneraHTML())
                      index = File.ReadAllText(Path.Combine(cartella, "ProgettoHTML", "HTML", "index.html"))
                      ' With g2 added as trend 1, trend 0 keeps its own names and g2's variable is
                      ' numbered 1-0.
                      Assert.Contains("<PARAM NAME=""TRENDVAR0-1"" VALUE=""Livello"">", index)
                      Assert.Contains("<PARAM NAME=""TRENDVAR1-0"" VALUE=""Pompa1"">", index)
                  Finally
                      dialogo.Dispose()
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A simulator object's init file is handed to its applet as the initfile parameter.
    ''' </summary>
    <Fact>
    Public Sub GeneraHTML_SimulatoreConFileIniziale_PassaIlFileScelto()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      Dim p As New Page(TipoPagina.Vuota)
                      p.Nome = "Impianto"
                      p.IsHome = True
                      p.Oggetti.Add(New jACPMsimulator() With {.InitFile = "impianto.ini"})
                      modMain.Progetto.Pagine.Add(p)
                      Assert.True(modMain.Progetto.GeneraHTML())
                      Dim index As String = File.ReadAllText(Path.Combine(cartella, "ProgettoHTML", "HTML", "index.html"))
                      Assert.Contains("<PARAM NAME=""initfile"" VALUE=""impianto.ini"">", index)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A browser command containing quotes is written whole into BROWSER_PATH, with every quote
    ''' escaped.
    ''' </summary>
    <Fact>
    Public Sub GeneraHTML_ComandoBrowserConVirgolette_ScrittoInteroNelParametro()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  ' the usual browser command, with its path and argument in quotes (Mono keeps it in its own registry)
                  Dim nuova As Boolean = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http") Is Nothing
                  Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("http\shell\open\command")
                      ' The command is stored as the key's default value, which is the empty name.
                      k.SetValue("", """C:\Browser\browser.exe"" -url ""%1""")
                  End Using
                  Try
                      Dim p As New Page(TipoPagina.Vuota)
                      p.Nome = "Impianto"
                      p.IsHome = True
                      p.Oggetti.Add(Etichetta("Pressione", 40, 60))
                      modMain.Progetto.Pagine.Add(p)
                      Assert.True(modMain.Progetto.GeneraHTML())
                      Dim index As String = File.ReadAllText(Path.Combine(cartella, "ProgettoHTML", "HTML", "index.html"))
                      ' Each double quote becomes &quot;, so the VALUE attribute is not cut short
                      ' at the first quote.
                      Assert.Contains("<PARAM NAME=""BROWSER_PATH"" VALUE=""&quot;C:\Browser\browser.exe&quot; -url &quot;%1&quot;"">", index)
                  Finally
                      ' The key tree is deleted only when this test created it.
                      If nuova Then Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("http")
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' An image choice created with the range 3 to 8 still holds both values once it has loaded on
    ''' a shown form.
    ''' </summary>
    <Fact>
    Public Sub SceltaImmagine_CaricataConInizioEFine_TieneIlValoreFinale()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      Using frm As New Form()
                          ' The arguments are the start value 3, the end value 8 and an empty
                          ' image name.
                          Dim c As New ctlSelezionaImmagine(3, 8, "")
                          frm.Controls.Add(c)
                          frm.Show()
                          Assert.Equal(3.0, c.ValoreDa)
                          Assert.Equal(8.0, c.ValoreA)
                      End Using
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' The variable editor for webcam images opens frmVarN; the timer cancels it and records that
    ''' it appeared.
    ''' </summary>
    <Fact>
    Public Sub ImmaginiWebcam_EditorVariabili_SiApre()
        SuSta(Sub()
                  ' The design control is built on its own with selectApplet, without a page or
                  ' the editor window.
                  Dim w As ctlWebcamImages = CType(Metodi.selectApplet(New jWebcamImages()), ctlWebcamImages)
                  Dim aperto As Boolean = False
                  Dim dialogo As New Windows.Forms.Timer With {.Interval = 100}
                  AddHandler dialogo.Tick, Sub()
                                               For Each d As frmVarN In Application.OpenForms.OfType(Of frmVarN)().Where(Function(x) x.Visible).ToList()
                                                   dialogo.Stop()
                                                   aperto = True
                                                   ' Cancel closes the modal frmVarN, so
                                                   ' SelezioneVariabili returns.
                                                   d.DialogResult = DialogResult.Cancel
                                               Next
                                           End Sub
                  dialogo.Start()
                  Try
                      w.SelezioneVariabili()
                  Finally
                      dialogo.Dispose()
                  End Try
                  ' aperto is set only by the tick, so it is True only if frmVarN became visible.
                  Assert.True(aperto)
              End Sub)
    End Sub

    ''' <summary>
    ''' An applet dropped from the tools window onto an open page adds an object and marks both the
    ''' project and the tab title as modified.
    ''' </summary>
    <Fact>
    Public Sub OggettoTrascinatoDagliStrumenti_SullaPaginaAperta_SegnaIlProgettoModificato()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      f.Show()
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(0), "Apri page")
                      Dim pag As ctlPagina = CType(f.sdm.ActiveTabbedDocument.Tag, ctlPagina)
                      ' A page that has just been opened leaves the project unmodified.
                      Assert.False(f.Modificato)

                      ' a Led dropped from the tools window, as DoDragDrop delivers it to the page
                      Dim punto As Point = pag.PointToScreen(New Point(100, 100))
                      ' The data carries the tipoApplet.Led value. DragEventArgs takes screen
                      ' coordinates, hence PointToScreen on a point inside the page.
                      Dim drop As New DragEventArgs(New DataObject(tipoApplet.Led), 0, punto.X, punto.Y, DragDropEffects.Copy, DragDropEffects.Copy)
                      ' OnDragDrop is protected, so it is called through reflection; it raises the
                      ' page's DragDrop handling as a real drop does.
                      GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(pag, {drop})

                      ' Impianto held the LED and the toggle, so the drop makes three objects.
                      Assert.Equal(3, pag.Pagina.Oggetti.Count)
                      Assert.True(f.Modificato, "the dropped object leaves the project unmodified, so Esci closes without saving it")
                      Assert.Equal("Impianto *", f.sdm.ActiveTabbedDocument.Text)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' On an open page, Copy and Paste add a separate object at an offset position, and Delete
    ''' removes the selection and leaves the page itself selected.
    ''' </summary>
    <Fact>
    Public Sub CopiaIncollaElimina_SullaPaginaAggiornanoGliElementi()
        SuSta(Sub()
                  Dim p As New Page(TipoPagina.Vuota)
                  p.Nome = "Copie"
                  p.Oggetti.Add(Etichetta("Uno", 30, 30))
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = Apri(cartella)
                  Try
                      ' With a 10-pixel grid, the copy of the label at 30,30 is expected at 40,40.
                      modMain.DimensioneGriglia = New Size(10, 10)
                      modMain.Progetto.Pagine.Add(p)
                      Dim nodo As New TreeNode(p.Nome)
                      nodo.Tag = p
                      f.tv.Nodes(0).Nodes.Add(nodo)
                      f.tv.SelectedNode = nodo
                      Dim pag As ctlPagina = f.apriPagina(p)
                      Dim el As Control = pag.Controls(0)
                      ' Selecting the element puts its JObject into the property grid, which the
                      ' next Assert checks.
                      pag.Overlay.SelectControl(el, True)
                      Assert.Same(CType(el, ctlBase).JObject, f.PG.SelectedObject)

                      pag.Overlay.Copy()
                      pag.Overlay.Paste()

                      Assert.Equal(2, p.Oggetti.Count)
                      Dim copia As jLabel = CType(p.Oggetti(1), jLabel)
                      Assert.Equal("Uno", copia.Label)
                      Assert.Equal(40, copia.Left)
                      Assert.Equal(40, copia.Top)
                      ' NotSame confirms the paste made a new object and not a second reference to
                      ' the original.
                      Assert.NotSame(p.Oggetti(0), copia)

                      ' Delete takes the pasted object out, going back from 2 objects to 1, and
                      ' the selection falls back to the page control.
                      pag.Overlay.Delete()
                      Assert.Equal(1, p.Oggetti.Count)
                      Assert.Same(pag, pag.Overlay.SelectedControl)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>Sets a property of the object shown in the editor's property grid through the grid's own entry, as typing in it does.</summary>
    Private Shared Sub Proprieta(ByVal f As frmHTMLMain, ByVal nome As String, ByVal valore As Object)
        ' The walk climbs from the selected entry to the grid's root.
        Dim radice As GridItem = f.PG.SelectedGridItem
        Do While radice.Parent IsNot Nothing
            radice = radice.Parent
        Loop
        ' The root's children are categories and their children are the properties; the flattened
        ' list is searched by label, and First throws if no property has that name.
        Dim voce As GridItem = radice.GridItems.Cast(Of GridItem)().SelectMany(Function(c) c.GridItems.Cast(Of GridItem)()).First(Function(v) v.Label = nome)
        ' GridItem does not declare SetValue, so it is looked up on the entry's runtime type.
        ' Setting the value that way goes through the grid's own change handling, as typed input
        ' does.
        voce.GetType().GetMethod("SetValue").Invoke(voce, {valore, Nothing})
    End Sub

    ''' <summary>Closes each message box as soon as it shows, noting it in visti.</summary>
    Private Shared Function ChiudiMessaggi(ByVal visti As List(Of Form)) As Windows.Forms.Timer
        ' The timer checks ten times a second for visible message boxes.
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm").ToList()
                                   ' A box can still be open on the next tick, so the list check
                                   ' makes each box count once.
                                   If Not visti.Contains(d) Then visti.Add(d)
                                   ' Cancel closes each box, so the code waiting on it goes on.
                                   d.DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' After another edit has marked the tab, typing the other page's name shows one message and
    ''' leaves the page under its old name.
    ''' </summary>
    <Fact>
    Public Sub ProprietaPagina_NomeGiaUsatoDopoUnAltraModifica_TornaAlNomeDiPrima()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Dim messaggi As New List(Of Form)
                  Dim chiudi As Windows.Forms.Timer = ChiudiMessaggi(messaggi)
                  Try
                      modMain.RepopulateVarsList() ' the variable list the window's activation reads
                      f.Show()
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(0), "Apri page")
                      ' an edit marks the tab "Impianto *", then the name of the other page is typed
                      Proprieta(f, "Descrizione", "Sala")
                      Proprieta(f, "Nome", "Pompe")

                      ' Exactly one box appears for the name clash, and Impianto keeps its name.
                      Assert.Equal(1, messaggi.Count)
                      Assert.Equal("Impianto", modMain.Progetto.Pagine(0).Nome)
                  Finally
                      chiudi.Dispose()
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' The Proprieta entry of a page chosen in the tree edits that page, whether no tab is open or
    ''' another tab is active, and raises no message.
    ''' </summary>
    <Fact>
    Public Sub ProprietaPagina_SceltaNellAlberoENonNellaSchedaAttiva_CambiaQuellaPagina()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Dim messaggi As New List(Of Form)
                  Dim chiudi As Windows.Forms.Timer = ChiudiMessaggi(messaggi)
                  Try
                      modMain.RepopulateVarsList() ' the variable list the window's activation reads
                      f.Show()
                      Dim pompe As Page = modMain.Progetto.Pagine(1)
                      ' Pompe opened and closed, so no tab is open, then its Proprieta from the tree
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(1), "Apri page")
                      ' Closing the only tab leaves no page open before Proprieta is chosen.
                      f.sdm.Documents(0).Close()
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(1), "Proprieta")
                      Proprieta(f, "Descrizione", "Vasca")
                      Assert.Equal("Vasca", pompe.Descrizione)

                      ' Pompe open behind the active tab Impianto
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(1), "Apri page")
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(0), "Apri page")
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(1), "Proprieta")
                      ' The Width is set on Pompe while Impianto's tab is active. Documents(0) is
                      ' Pompe's tab because it was opened first.
                      Proprieta(f, "Width", 640)

                      ' No box appeared, so the edits did not trigger a name clash on the page in
                      ' front.
                      Assert.Empty(messaggi)
                      Assert.Equal("Pompe", pompe.Nome)
                      Assert.Equal(640, CType(f.sdm.Documents(0).Tag, ctlPagina).Width)
                  Finally
                      chiudi.Dispose()
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A double click on the tree's empty space, below the nodes, selects no node and opens no tab.
    ''' </summary>
    <Fact>
    Public Sub DoppioClicSulloSpazioVuotoDellAlbero_NonApreNulla()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      f.Show()
                      ' the mouse-down below the nodes, then the double click the tree raises
                      Dim evento As Func(Of String, Reflection.MethodInfo) = Function(n) GetType(Control).GetMethod(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                      ' The mouse-down at 5,100 comes first, as in a real double click, so the
                      ' tree's double-click handling sees the spot that was hit.
                      evento("OnMouseDown").Invoke(f.tv, {New MouseEventArgs(MouseButtons.Left, 2, 5, 100, 0)})
                      evento("OnDoubleClick").Invoke(f.tv, {EventArgs.Empty})

                      ' No node got selected and no document was opened.
                      Assert.Null(f.tv.SelectedNode)
                      Assert.Empty(f.sdm.Documents)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' Removing the home page while it is not open marks the project modified and makes the
    ''' remaining page the home.
    ''' </summary>
    <Fact>
    Public Sub RimuoviPag_PaginaHomeNonAperta_SegnaIlProgettoEPassaLaHome()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      MenuAlbero(f, f.tv.Nodes(0).Nodes(0), "Rimuovi pag")

                      Assert.True(f.Modificato, "the removal leaves the project unmodified, so Esci closes without saving it")
                      ' After the removal Pompe is index 0 and now carries IsHome.
                      Assert.True(modMain.Progetto.Pagine(0).IsHome)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' A variable file that cannot be read is reported once, although the window is activated again
    ''' after each box closes.
    ''' </summary>
    <Fact>
    Public Sub FileVariabiliGuasto_FinestraRiattivata_LoSegnalaUnaVolta()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  ' The file is cut off partway through its XML, so it cannot be read as a
                  ' variable list.
                  File.WriteAllText(Path.Combine(cartella, "ProgettoHTML.var"), "<DatiZNET><Moduli>")
                  Dim f As frmHTMLMain = Apri(cartella)
                  Dim messaggi As New List(Of Form)
                  Dim chiudi As Windows.Forms.Timer = ChiudiMessaggi(messaggi)
                  Try
                      ' each closed message box gives the window back its activation, as a window manager does
                      For i As Integer = 1 To 3
                          ' OnActivated is protected and is invoked three times, as a window
                          ' manager activates the window again after each message box closes.
                          GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
                      Next

                      ' Only the first activation shows the box.
                      Assert.Equal(1, messaggi.Count)
                  Finally
                      chiudi.Dispose()
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' Opening a recent project whose file no longer exists leaves no project, an empty tree and
    ''' HTML generation switched off.
    ''' </summary>
    <Fact>
    Public Sub ApriProgetto_FileRecenteNonPiuPresente_NonLasciaLePagineDelProgettoChiuso()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      ' as File > recent files does with a project moved away since
                      f.ApriProgetto(Path.Combine(cartella, "Spostato", "ProgettoHTML.zHTML"))

                      ' The project of the previous folder is gone from modMain as well as from
                      ' the tree.
                      Assert.Null(modMain.Progetto)
                      Assert.Empty(f.tv.Nodes)
                      Assert.False(f.btnGeneraHTML.Enabled)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

    ''' <summary>
    ''' Salva after an activation that finds no variable file still writes the project, and the
    ''' reopened folder has both pages.
    ''' </summary>
    <Fact>
    Public Sub Salva_DopoLAttivazioneSenzaFileVariabili_ScriveIlProgetto()
        SuSta(Sub()
                  Dim cartella As String = NuovaCartella()
                  Dim f As frmHTMLMain = DuePagineRiaperte(cartella)
                  Try
                      ' the window's activation reads the .var file, here missing, so no device address
                      GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
                      Clicca(f, "Salva")
                      f.Dispose()

                      f = Startup.GetHTLMForm(cartella)
                      ' Both pages are read back, so the save was not stopped by the missing
                      ' variable file.
                      Assert.Equal(2, modMain.Progetto.Pagine.Count)
                  Finally
                      f.Dispose()
                      Directory.Delete(cartella, True)
                  End Try
              End Sub)
    End Sub

End Class
