Imports Landador.Configurazione
Imports Landador.McLog
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace ZNET.HTML
''' <summary>
'''   Classe base per gestire il progetto dell'applet.
''' </summary>
Public Class Project
	Inherits UserSettingsBase

	Private mNome As String = ""
	Private mhomePage As String = ""
	Private mPagine As PageCollection
	Private mindirizzoTWS As String = ""
	Private mMenu As Boolean = False
	Private mNomeUtente As String = ""
	Private mPassword As String = ""
	Private mLocalTWS As String = ""
	Private mModelloSO As ModelloSO = ModelloSO.Isagraf

	''' <summary>
	'''   Costrutore.
	''' </summary>
	Public Sub New()
		' The pages collection is created here so it is never Nothing, including after XML
		' deserialization, which relies on the parameterless constructor.
		MyBase.New()

		' inizializzo la collezione delle pagine
		Me.mPagine = New PageCollection
	End Sub

	''' <summary>
	'''   Password per il collegamento al TWS.
	''' </summary>
	''' <remarks>
	'''   La modifica di tale campo non verrà memorizzata.
	'''   Per modificare la password usare il programma di configurazione.
	''' </remarks>
	<Category("Progettazione")> _
	<Description("Password per il collegamento al TWS. La modifica di tale campo non verrà memorizzata. Per modificare la password usare il programma di configurazione."), XmlIgnore()> _
	Public Property Password() As String
		Get
			Return mPassword
		End Get
		Set(ByVal Value As String)
			mPassword = Value
		End Set
	End Property

	''' <summary>
	'''   NomeUtente per il collegamento al TWS.
	''' </summary>
	''' <remarks>
	'''   La modifica di tale campo non verrà memorizzata.
	'''   Per modificare il NomeUtente usare il programma di configurazione.
	''' </remarks>
	<Category("Progettazione")> _
	<Description("NomeUtente per il collegamento al TWS. La modifica di tale campo non verrà memorizzata. Per modificare il NumeUtente usare il programma di configurazione."), XmlIgnore()> _
	Public Property NomeUtente() As String
		Get
			Return mNomeUtente
		End Get
		Set(ByVal Value As String)
			mNomeUtente = Value
		End Set
	End Property

	''' <summary>
	'''   Cartella di lavoro del progetto.
	''' </summary>
	<Browsable(False)> _
	Public ReadOnly Property Cartella() As String
		Get
			' ottengo il nome della cartella
			Dim sFold As String = System.IO.Path.GetDirectoryName(Me.File)

			' controllo se alla fine è stato inserito il carattere di tipo file
			' per indicare la sottocartella
			If sFold.Length > 0 Then
				' GetDirectoryName already ends with a separator for a drive root. Only in the
				' other cases is one added, so callers can append "Images\" or "HTML\" directly. A
				' file name without a directory gives an empty string.
				If sFold(sFold.Length - 1) = System.IO.Path.DirectorySeparatorChar Then
					Return sFold
				Else
					Return sFold & System.IO.Path.DirectorySeparatorChar
				End If
			Else
				Return sFold
			End If
		End Get
	End Property

	<Category("Aspetto")> _
	<Description("Imposta la visualizzazione del menu all'interno dell'applet.")> _
	Public Property WithMenu() As Boolean
		Get
			Return mMenu
		End Get
		Set(ByVal Value As Boolean)
			mMenu = Value
		End Set
	End Property

	''' <summary>
	'''   Indirizzo ip del TWS per visualizzazione da remoto.
	''' </summary>
	''' <remarks>
	'''   Tale indirizzo viene utilizzato per assegnare un valore di default
	'''   all'IndirizzoRemotoTWS del progetto.
	'''   L'indirizzo ip non verra memorizzato.
	'''   Per modificare il valore salvato nelle proprietà del controllo ZNET
	'''   usare il programma di configurazione.
	''' </remarks>
	<XmlIgnore()> _
	<Category("Progettazione")> _
	<Description("Indirizzo IP del TWS. La modifica di tale campo non verrà memorizzata. Per modificare l'indirizzo IP usare il programma di configurazione.")> _
	Public Property IndirizzoTWS() As String
		Get
			Return mindirizzoTWS
		End Get
		Set(ByVal Value As String)
			mindirizzoTWS = Value
		End Set
	End Property

	''' <summary>
	'''   Nome del progetto.
	''' </summary>
	<Browsable(False)> _
	Public Property Nome() As String
		Get
			Return mNome
		End Get
		Set(ByVal Value As String)
			mNome = Value
		End Set
	End Property

	<Category("Comportamento")> _
	<Description("Pagina di partenza del progetto. La modifica di tale campo è possibile solo dalle proprietà delle pagine.")> _
	Public Property HomePage() As String
		Get
			Return mhomePage
		End Get
		Set(ByVal Value As String)
			mhomePage = Value
		End Set
	End Property

	''' <summary>
	''' Read-only, yet still filled by XmlSerializer, which adds items to the existing collection
	''' through the getter.
	''' </summary>
	<Browsable(False)> _
	Public ReadOnly Property Pagine() As PageCollection
		Get
			Return mPagine
		End Get
	End Property

	''' <summary>
	''' XmlIgnore keeps this value out of the saved project, like the TWS address, user name and
	''' password.
	''' </summary>
	<XmlIgnore()> _
	<Category("Progettazione")> _
	<Description("Sistema Operativo del TWS")> _
	Public Property ModelloSO() As ModelloSO
		Get
			Return Me.mModelloSO
		End Get
		Set(ByVal Value As ModelloSO)
			Me.mModelloSO = Value
		End Set
	End Property

	''' <summary>
	''' Shadows the base property only to hide it from the property grid; reads and writes go to the
	''' base.
	''' </summary>
	<Browsable(False)> _
	Public Overloads Property File() As String
		Get
			Return MyBase.File
		End Get
		Set(ByVal Value As String)
			MyBase.File = Value
		End Set
	End Property

	''' <summary>
	'''   Indirizzo ip del TWS per visualizzazione in locale.
	''' </summary>
	<Category("Progettazione")> _
	<Description("Indirizzo IP del TWS per lettura da remoto.")> _
	Public Property IndirizzoLocaleTWS() As String
		Get
			' With no local address set, the remote TWS address is used, so local.add always gets
			' some address as long as IndirizzoTWS is set.
			If Me.mLocalTWS.Length = 0 Then
				Return Me.mindirizzoTWS
			Else
				Return Me.mLocalTWS
			End If
		End Get
		Set(ByVal Value As String)
			Me.mLocalTWS = Value
		End Set
	End Property

	''' <summary>
	''' Shadowed only to hide it from the property grid.
	''' </summary>
	<Browsable(False)> _
	Public Overloads ReadOnly Property Contents() As String
		Get
			Return MyBase.Contents
		End Get
	End Property

	''' <summary>
	''' Shadowed only to hide it from the property grid; the value is kept by the base.
	''' </summary>
	<Browsable(False)> _
	Public Overloads Property BackupFile() As Boolean
		Get
			Return MyBase.BackupFile
		End Get
		Set(ByVal Value As Boolean)
			MyBase.BackupFile = Value
		End Set
	End Property

	''' <summary>
	'''   Genera le pagine HTML.
	''' </summary>
	Public Function GeneraHTML() As Boolean
		' Pages are generated only when every control passes the variable check. Otherwise no file
		' is written and the errors are shown in a dialog.
		Dim aErrori As ArrayList = Me.controllaVariabili()
		If aErrori.Count = 0 Then
			' ottengo la cartella del progetto
			Dim nPos As Integer = modMain.Progetto.File.LastIndexOf("\")
			Dim cartellaProg As String = modMain.Progetto.File.Substring(0, nPos)

			' path della cartella conteneti le pagine HTML
			Dim cartellaHTML As String = cartellaProg & "\HTML"

			' controllo se la cartella esiste
			If Not System.IO.Directory.Exists(cartellaHTML) Then
				System.IO.Directory.CreateDirectory(cartellaHTML)
			End If

			' A locked file stops the whole generation and returns False. Any other failure while
			' copying these shared resources is swallowed and generation continues.
			Try
				' scrivo i file APPLET.JAR e Plot.jar nella cartella HTML
				If fileInUse(cartellaHTML & "\APPLET.JAR") Then
					modMain.Logger.Scrivi(Testi.FileInUsoFormat("Applet.JAR"), TipoLog.Errore)
					Return False
				End If
				' WriteAllBytes with append False replaces the archive on every generation.
				My.Computer.FileSystem.WriteAllBytes(cartellaHTML & "\APPLET.JAR", My.Resources.webRes.applet, False)

				If fileInUse(cartellaHTML & "\Plot.JAR") Then
					modMain.Logger.Scrivi(Testi.FileInUsoFormat("Plot.JAR"), TipoLog.Errore)
					Return False
				End If
				My.Computer.FileSystem.WriteAllBytes(cartellaHTML & "\Plot.JAR", My.Resources.webRes.Plot, False)


				If fileInUse(cartellaHTML & "\Stile.css") Then
					modMain.Logger.Scrivi(Testi.FileInUsoFormat("Stile.css"), TipoLog.Errore)
					Return False
				End If
				My.Computer.FileSystem.WriteAllText(cartellaHTML & "\Stile.css", My.Resources.webRes.Stile, False)

				' The logo is written only if missing, so an existing LogoApplet.gif in the HTML
				' folder is kept.
				' Written through a FileStream, so the path is resolved as every other file here is
				' (Mono's GDI+ takes a file name as it stands, backslashes included).
				If Not System.IO.File.Exists(cartellaHTML & "\LogoApplet.gif") Then
					Using fs As New System.IO.FileStream(cartellaHTML & "\LogoApplet.gif", System.IO.FileMode.Create)
						Res.CommonRes.LogoApplet.Save(fs, System.Drawing.Imaging.ImageFormat.Gif)
					End Using
				End If

			Catch ex As Exception
			End Try

			Dim menu As New System.Text.StringBuilder
			' The menu is built once from all pages, before any page is written, so every page
			' lists every page. The home page links to index.html; other pages link to their name,
			' for example "Pompe" links to "Pompe.html".
			For Each pag As Page In Progetto.Pagine
				If pag.IsHome Then
					menu.Append("<A href=""index.html"">" & pag.Nome & "</A> <BR>" & vbCrLf)

				Else
					menu.Append("<A href=""" & pag.Nome & ".html"">" & pag.Nome & "</A> <BR>" & vbCrLf)

				End If
			Next

			For Each pag As Page In Progetto.Pagine
				' scrivo il codice html della pagina corrente
				Dim htmlPag As New System.Text.StringBuilder
				Dim sWr As System.IO.StreamWriter = Nothing
				' The home page is always written as index.html, whatever its name.
				If pag.IsHome Then
					' controllo se il file è in uso
					If fileInUse(cartellaHTML & "\index.html") Then
						modMain.Logger.Scrivi(Testi.FileInUsoFormat("index.html"), TipoLog.Errore)
						Return False
					Else
						sWr = New System.IO.StreamWriter(cartellaHTML & "\index.html")
					End If

				Else
					' controllo se il file è in uso
					If fileInUse(cartellaHTML & "\" & pag.Nome & ".html") Then
						modMain.Logger.Scrivi(Testi.FileInUsoFormat(pag.Nome & ".html"), TipoLog.Errore)
						Return False
					Else
						sWr = New System.IO.StreamWriter(cartellaHTML & "\" & pag.Nome & ".html")
					End If
				End If

				' A webcam page takes all its settings from its first object. If the page has no
				' objects, or the first one is not a jWebcamImages, the cast fails and the page's
				' template is not filled.
				If pag.Tipo = TipoPagina.Webcam Then
					' in questo caso (pagina con webcam) dovrò usare una pagina html preconfezionata
					' rimpiazzando le stringhe che identificano il nome delle webcam e 'immagine di 
					' default con le immagini da visualizzare nella pagina
					Dim jwebCams As jWebcamImages = Nothing
					Try
						jwebCams = DirectCast(pag.Oggetti(0), jWebcamImages)
					Catch ex As Exception
						Continue For
					End Try

					If jwebCams Is Nothing Then
						Continue For
					End If

					' se non ci sono ancora le risorse del JavaScript 'funzionale' per la visualizzazione delle webcam
					' le aggiungo alla cartella del progetto
					Try
						If fileInUse(cartellaHTML & "\webcam_funct.js") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("webcam_funct.js"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\webcam_funct.js", My.Resources.webRes.webcam_funct, False)

						If fileInUse(cartellaHTML & "\webcam_winZoom.html") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("webcam_winZoom.html"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\webcam_winZoom.html", My.Resources.webRes.webcam_winZoom, False)

						' Images are written only when missing, while the scripts above are
						' overwritten on every generation.
						If Not System.IO.File.Exists(cartellaHTML & "\webcam_pauseON.jpg") Then
							My.Resources.webRes.webcam_pauseON.Save(IO.Path.Combine(Progetto.Cartella, "HTML", "webcam_pauseON.jpg"))
						End If

						If Not System.IO.File.Exists(cartellaHTML & "\webcam_pauseOFF.jpg") Then
							My.Resources.webRes.webcam_pauseOFF.Save(IO.Path.Combine(Progetto.Cartella, "HTML", "webcam_pauseOFF.jpg"))
						End If

						If Not System.IO.File.Exists(cartellaHTML & "\webcam_playON.jpg") Then
							My.Resources.webRes.webcam_playON.Save(IO.Path.Combine(Progetto.Cartella, "HTML", "webcam_playON.jpg"))
						End If

						If Not System.IO.File.Exists(cartellaHTML & "\webcam_playOFF.jpg") Then
							My.Resources.webRes.webcam_playOFF.Save(IO.Path.Combine(Progetto.Cartella, "HTML", "webcam_playOFF.jpg"))
						End If

						If Not System.IO.File.Exists(cartellaHTML & "\webcam_default.jpg") Then
							My.Resources.webRes.webcam_defaultjpg.Save(IO.Path.Combine(Progetto.Cartella, "HTML", "webcam_default.jpg"))
						End If

					Catch ex As Exception
					End Try

					' leggo il codice HTML della pagina
					Dim htmlWebcam As String = My.Resources.webRes.webcam_default

					' sostituisco i parametri
					htmlWebcam = htmlWebcam.Replace("<%Pagina.Nome%>", pag.Nome)
					htmlWebcam = htmlWebcam.Replace("<%Pagina.Descrizione%>", pag.Descrizione)
					htmlWebcam = htmlWebcam.Replace("<%Menu%>", menu.ToString)
					htmlWebcam = htmlWebcam.Replace("<%Image1Desc%>", jwebCams.Image1Desc)
					htmlWebcam = htmlWebcam.Replace("<%Image1Path%>", jwebCams.Image1Path)
					htmlWebcam = htmlWebcam.Replace("<%Image2Desc%>", jwebCams.Image2Desc)
					htmlWebcam = htmlWebcam.Replace("<%Image2Path%>", jwebCams.Image2Path)
					htmlWebcam = htmlWebcam.Replace("<%Image3Desc%>", jwebCams.Image3Desc)
					htmlWebcam = htmlWebcam.Replace("<%Image3Path%>", jwebCams.Image3Path)
					htmlWebcam = htmlWebcam.Replace("<%Image4Desc%>", jwebCams.Image4Desc)
					htmlWebcam = htmlWebcam.Replace("<%Image4Path%>", jwebCams.Image4Path)
					htmlWebcam = htmlWebcam.Replace("<%TimeRefresh%>", jwebCams.TimeRefresh)

					htmlPag.Append(htmlWebcam)

					sWr.Write(htmlPag.ToString)
					sWr.Close()

				ElseIf pag.Tipo = TipoPagina.GraficoTotalizzatori Then

					' As for webcam pages, the first object must be a jGraficoTotalizzatori,
					' otherwise the page's template is not filled.
					Dim jgraficoTot As jGraficoTotalizzatori = Nothing
					Try
						jgraficoTot = DirectCast(pag.Oggetti(0), jGraficoTotalizzatori)
					Catch ex As Exception
						Continue For
					End Try

					If jgraficoTot Is Nothing Then
						Continue For
					End If

					' se non ci sono ancora le risorse del JavaScript 'funzionale' per la visualizzazione del grafico
					' le aggiungo alla cartella del progetto
					Try
						If fileInUse(cartellaHTML & "\excanvas.min.js") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("excanvas.min.js"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\excanvas.min.js", My.Resources.webRes.excanvas_min, False)

						If fileInUse(cartellaHTML & "\jquery.min.js") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("jquery.min.js"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\jquery.min.js", My.Resources.webRes.jquery_min, False)

						If fileInUse(cartellaHTML & "\jquery.flot.min.js") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("jquery.flot.min.js"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\jquery.flot.min.js", My.Resources.webRes.jquery_flot_min, False)

						If fileInUse(cartellaHTML & "\jquery.flot.selection.min.js") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("jquery.flot.selection.min.js"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\jquery.flot.selection.min.js", My.Resources.webRes.jquery_flot_selection_min, False)

						If fileInUse(cartellaHTML & "\graficotot_funct.min.js") Then
							modMain.Logger.Scrivi(Testi.FileInUsoFormat("graficotot_funct.min.js"), TipoLog.Errore)
							Return False
						End If
						My.Computer.FileSystem.WriteAllText(cartellaHTML & "\graficotot_funct.min.js", My.Resources.webRes.graficotot_funct_min, False)

					Catch ex As Exception
					End Try

					' leggo il codice HTML della pagina
					Dim htmlGrafico As String = My.Resources.webRes.graficotot_default

					' sostituisco i parametri
					htmlGrafico = htmlGrafico.Replace("<%Pagina.Nome%>", pag.Nome)
					htmlGrafico = htmlGrafico.Replace("<%Pagina.Descrizione%>", pag.Descrizione)
					htmlGrafico = htmlGrafico.Replace("<%Menu%>", menu.ToString)
					' Sizes are written as CSS pixel values; for example, a width of 600 becomes
					' "600px".
					htmlGrafico = htmlGrafico.Replace("<%MainPlotWidth%>", jgraficoTot.MainPlotWidth & "px")
					htmlGrafico = htmlGrafico.Replace("<%MainPlotHeight%>", jgraficoTot.MainPlotHeight & "px")
					htmlGrafico = htmlGrafico.Replace("<%OverviewPlotWidth%>", jgraficoTot.OverviewPlotWidth & "px")
					htmlGrafico = htmlGrafico.Replace("<%OverviewPlotHeight%>", jgraficoTot.OverviewPlotHeight & "px")
					htmlGrafico = htmlGrafico.Replace("<%LegendColumns%>", jgraficoTot.LegendColumns)
					htmlGrafico = htmlGrafico.Replace("<%DataFile%>", jgraficoTot.DataFile)
					htmlGrafico = htmlGrafico.Replace("<%GraphType%>", jgraficoTot.GraphType)
					htmlGrafico = htmlGrafico.Replace("<%AutoRefreshTime%>", jgraficoTot.AutoRefresh)

					htmlPag.Append(htmlGrafico)

					sWr.Write(htmlPag.ToString)
					sWr.Close()

				Else
					' leggo il codice HTML della pagina
					Dim pagHTML As String = My.Resources.webRes.pag_default

					' sostituisco i parametri
					pagHTML = pagHTML.Replace("<%Pagina.Nome%>", pag.Nome)
					pagHTML = pagHTML.Replace("<%Pagina.Descrizione%>", pag.Descrizione)
					pagHTML = pagHTML.Replace("<%Menu%>", menu.ToString)
					pagHTML = pagHTML.Replace("<%Pagina.BackColor%>", Metodi.GetHexColor(pag.BackColor))
					Dim Contenuto As New System.Text.StringBuilder
					' An empty page always gets the invisible 0x0 gateway applet. The main applet
					' is added only when the page has at least one control.
					If pag.Tipo = TipoPagina.Vuota Then
						' genero il contenuto necessario al funzionamento delle pagine vuote
						' (sono presenti parametri comuni a ogni pagina)

						Contenuto.Append("<APPLET name=""ICUGTW"" code=""ICUGateway.class""  archive=""APPLET.JAR"" width=""0"" height=""0"">" & vbCrLf)
						Contenuto.Append("<param  name=TRACE_CGI value=off>" & vbCrLf)
						Contenuto.Append("</APPLET>" & vbCrLf)
						Contenuto.Append(vbCrLf)

						If pag.Oggetti.Count > 0 Then
							Contenuto.Append("<APPLET height=""" & pag.Height.ToString & """ width=""" & pag.Width.ToString & """ code=""AppletGraphVarThread.class"" archive=""APPLET.JAR"">" & vbCrLf)
							Contenuto.Append("<PARAM NAME=""TRACE_CGI"" VALUE=""TRUE"">" & vbCrLf)
							Contenuto.Append("<PARAM NAME=""BACKCOLOR"" VALUE=""" & Metodi.GetHexColor(pag.BackColor) & """>" & vbCrLf)

							' The background image is resized to the page size and saved under the
							' image name with the page name appended. For example, "sfondo.png" on
							' page "Pompe" becomes "sfondo_Pompe.png". This keeps pages that share
							' one source image from overwriting each other's resized copy.
							If pag.Image.Length > 0 Then
								Dim bmpOrig As System.Drawing.Image = Drawing.Image.FromFile(IO.Path.Combine(Progetto.Cartella, "Images", pag.Image))
								Dim bmp As New System.Drawing.Bitmap(bmpOrig, pag.Width, pag.Height)
								bmp.Save(IO.Path.Combine(Progetto.Cartella, "HTML", System.IO.Path.GetFileNameWithoutExtension(pag.Image) & "_" & pag.Nome & System.IO.Path.GetExtension(pag.Image)))

							End If
							' The parameter is written even when the page has no image; the value
							' is then "_" followed by the page name.
							Contenuto.Append("<PARAM NAME=""BACKGROUND_IMAGE"" VALUE=""" & System.IO.Path.GetFileNameWithoutExtension(pag.Image) & "_" & pag.Nome & System.IO.Path.GetExtension(pag.Image) & """>" & vbCrLf)
							Contenuto.Append("<PARAM NAME=""WITH_MENU"" VALUE=""FALSE"">" & vbCrLf)
							Contenuto.Append("<PARAM NAME=""READ_SAMPLING_TIME"" VALUE=""" & pag.SamplingTime.ToString & """>" & vbCrLf)
							' The applet parameter uses the remote TWS address. The local address
							' is written only to local.add at the end.
							Contenuto.Append("<PARAM NAME=""IPADDRESS"" VALUE=""http://" & Progetto.IndirizzoTWS & "/"">" & vbCrLf)

							' recupero il path del browser
							Dim sPath As String = ""
							Dim RegKey As Microsoft.Win32.RegistryKey
							Dim sKey As String
							' The browser path is read from the command of the http open verb in
							' the registry, taking its first value. If the key is missing the
							' parameter is written empty.
							RegKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http\shell\open\command", False)
							If RegKey IsNot Nothing Then

								sKey = RegKey.GetValueNames()(0)
								sPath = RegKey.GetValue(sKey)
								RegKey.Close()
							End If

							Contenuto.Append("<PARAM NAME=""BROWSER_PATH"" VALUE=""" & sPath.Replace("&", "&amp;").Replace("""", "&quot;") & """>" & vbCrLf)
							' Concatenating the ModelloSO enum writes its numeric value, not its
							' name.
							Contenuto.Append("<PARAM NAME=""TWS_SO"" VALUE=""" & Progetto.ModelloSO & """>" & vbCrLf)
							Contenuto.Append(vbCrLf)

							' genero il codice HTML per ogni oggetto della collezione
							Dim aCollOrdinate As New ArrayList
							Dim collProgress As New ObjectBaseCollection
							aCollOrdinate.Add(collProgress)
							Dim collLabelPanel As New ObjectBaseCollection
							aCollOrdinate.Add(collLabelPanel)
							Dim collPlotGraph As New ObjectBaseCollection
							aCollOrdinate.Add(collPlotGraph)
							Dim collTrendGraph As New ObjectBaseCollection
							aCollOrdinate.Add(collTrendGraph)
							Dim collVarPanel As New ObjectBaseCollection
							aCollOrdinate.Add(collVarPanel)
							Dim collLabel As New ObjectBaseCollection
							aCollOrdinate.Add(collLabel)
							Dim collImage As New ObjectBaseCollection
							aCollOrdinate.Add(collImage)
							Dim collCreator As New ObjectBaseCollection
							aCollOrdinate.Add(collCreator)
							Dim collScripts As New ObjectBaseCollection
							aCollOrdinate.Add(collScripts)
							Dim collButtons As New ObjectBaseCollection
							aCollOrdinate.Add(collButtons)
							Dim collMultiImages As New ObjectBaseCollection
							aCollOrdinate.Add(collMultiImages)


							For Each ob As ObjectBase In pag.Oggetti
								Select Case ob.Tipo

									Case tipoApplet.BarGraph : collProgress.Add(ob)
									Case tipoApplet.LabelPanel : collLabelPanel.Add(ob)
									Case tipoApplet.PlotGraph : collPlotGraph.Add(ob)
									Case tipoApplet.TrendGraph : collTrendGraph.Add(ob)
									Case tipoApplet.VarPanel : collVarPanel.Add(ob)
									Case tipoApplet.Labels : collLabel.Add(ob)
									Case tipoApplet.Immagini : collImage.Add(ob)
									' Led controls go into the label-panel collection, so they
									' share the N_LABELPANELS count and one index sequence with
									' label panels.
									Case tipoApplet.Led : collLabelPanel.Add(ob)
									Case tipoApplet.ButtonToggleVar : collButtons.Add(ob)
									Case tipoApplet.MultiImages : collMultiImages.Add(ob)

									' Any type not listed goes to the creator collection unless it
									' is ACPIsimulator. Creator items are later cast to jModulo
									' and written after the closing APPLET tag, so they must all
									' be of that type.
									Case Else
										If ob.Tipo = tipoApplet.ACPIsimulator Then
											collScripts.Add(ob)
										Else
											collCreator.Add(ob)
										End If
								End Select
							Next

							Dim bGraphAdded As Boolean = False
							For Each coll As ObjectBaseCollection In aCollOrdinate
								' The creator collection gets no PARAM count and is not rendered
								' inside the applet; it is emitted separately after the applet is
								' closed.
								If Not coll Is collCreator Then
									If coll.Count > 0 Then
										Select Case coll(0).Tipo
											Case tipoApplet.BarGraph
												Contenuto.Append("<PARAM NAME=""N_PROGRESS"" VALUE=""" & coll.Count.ToString & """>" & vbCrLf)

											Case tipoApplet.LabelPanel
												Contenuto.Append("<PARAM NAME=""N_LABELPANELS"" VALUE=""" & coll.Count.ToString & """>" & vbCrLf)

											' Plot and trend graphs share a single N_GRAPHS count,
											' written once by whichever collection is met first.
											' For example, 2 plot graphs and 3 trend graphs give
											' N_GRAPHS = 5. The index i still restarts from zero
											' in each collection.
											Case tipoApplet.PlotGraph
												If Not bGraphAdded Then
													Contenuto.Append("<PARAM NAME=""N_GRAPHS"" VALUE=""" & collPlotGraph.Count + collTrendGraph.Count & """>" & vbCrLf)
													bGraphAdded = True
												End If

											Case tipoApplet.TrendGraph
												If Not bGraphAdded Then
													Contenuto.Append("<PARAM NAME=""N_GRAPHS"" VALUE=""" & collPlotGraph.Count + collTrendGraph.Count & """>" & vbCrLf)
													bGraphAdded = True
												End If

											Case tipoApplet.VarPanel
												Contenuto.Append("<PARAM NAME=""N_VARS"" VALUE=""" & collVarPanel.Count & """>" & vbCrLf)

											Case tipoApplet.Labels
												Contenuto.Append("<PARAM NAME=""N_LABEL"" VALUE=""" & coll.Count.ToString & """>" & vbCrLf)

											Case tipoApplet.Immagini
												Contenuto.Append("<PARAM NAME=""N_IMAGES"" VALUE=""" & coll.Count.ToString & """>" & vbCrLf)

											' Reached only when a Led is the first item of the
											' shared label-panel collection; the count then covers
											' both label panels and leds, as in the LabelPanel
											' case.
											Case tipoApplet.Led
												Contenuto.Append("<PARAM NAME=""N_LABELPANELS"" VALUE=""" & coll.Count.ToString & """>" & vbCrLf)

											Case tipoApplet.ButtonToggleVar
												Contenuto.Append("<PARAM NAME=""BUTTON_N_VARS"" VALUE=""" & collButtons.Count & """>" & vbCrLf)

											Case tipoApplet.MultiImages
												Contenuto.Append("<PARAM NAME=""N_MULTIMAGES"" VALUE=""" & collMultiImages.Count & """>" & vbCrLf)

										End Select

										' The index restarts at zero for every collection, so each
										' control is numbered within its own type, not across the
										' whole page.
										Dim i As Integer = 0
										For Each ob As ObjectBase In coll
											Select Case ob.Tipo
												Case tipoApplet.BarGraph
													Dim bg As jBarGraph = DirectCast(ob, jBarGraph)
													Contenuto.Append(bg.GetHTML(i))
													bg = Nothing

												Case tipoApplet.LabelPanel
													Dim graf As jLabelPanel = DirectCast(ob, jLabelPanel)
													Contenuto.Append(graf.GetHTML(i))
													graf = Nothing

												Case tipoApplet.PlotGraph
													Dim grafico As jPlotGraph = DirectCast(ob, jPlotGraph)
													Contenuto.Append(grafico.GetHTML()(i))
													grafico = Nothing

												Case tipoApplet.TrendGraph
													Dim GrafTend As jTrendGraph = DirectCast(ob, jTrendGraph)
													Contenuto.Append(GrafTend.GetHTML(i))
													GrafTend = Nothing

												Case tipoApplet.VarPanel
													Dim graf As jVarPanel = DirectCast(ob, jVarPanel)
													Contenuto.Append(graf.GetHTML(i))
													graf = Nothing

												Case tipoApplet.Labels
													Dim graf As jLabel = DirectCast(ob, jLabel)
													Contenuto.Append(graf.GetHTML(i))
													graf = Nothing

												Case tipoApplet.Immagini
													Dim img As jImage = DirectCast(ob, jImage)
													Contenuto.Append(img.GetHTML(i, pag.Nome))
													img = Nothing

												Case tipoApplet.Led
													Dim led As jLed = DirectCast(ob, jLed)
													Contenuto.Append(led.GetHTML(i))
													led = Nothing

												Case tipoApplet.ButtonToggleVar
													Dim but As jButtonToggle = DirectCast(ob, jButtonToggle)
													Contenuto.Append(but.GetHTML(i))
													but = Nothing

												Case tipoApplet.MultiImages
													Dim multImg As jMultiImage = DirectCast(ob, jMultiImage)
													Contenuto.Append(multImg.GetHTML(i))
													multImg = Nothing

											End Select

											i += 1
										Next
									End If
								End If
							Next

							Contenuto.Append("</APPLET>" & vbCrLf)
							Contenuto.Append(vbCrLf)

							For Each creaOb As jModulo In collCreator
								Contenuto.Append(creaOb.GetHTML)
							Next

							For Each simulatore As jACPMsimulator In collScripts
								Contenuto.Append(simulatore.GetHTML)
							Next
							Contenuto.Append(vbCrLf)
						End If

					ElseIf pag.Tipo = TipoPagina.ConGrafico Then
						' le pagine con grafico si differenziano da quelle normali solo per alcuni parametri
						' quindi inserisco il solo codice applet per il grafico
						Contenuto.Append("<APPLET height=""" & pag.Height.ToString & """ width=""" & pag.Width.ToString & """ code=""PlotChart.PlotChart.class"" archive=""Plot.JAR"">" & vbCrLf)
						Contenuto.Append("<PARAM NAME=""IPADDRESS"" VALUE=""http://" & Progetto.IndirizzoTWS & "/"">" & vbCrLf)
						Contenuto.Append(CType(pag.Oggetti(0), jPlotGraph).GetHTML)
						Contenuto.Append("</APPLET>" & vbCrLf)
						Contenuto.Append(vbCrLf)


						' nome delle variabili in legenda
						Dim stileFont As String = ""
						For Each varGraf As Variabile In CType(pag.Oggetti(0), jPlotGraph).Variabili
							' Color.GetBrightness returns a lightness from 0 to 1. Below 0.45 the
							' legend text is made white so it stays readable on a dark pen colour.
							' For example, navy (0,0,128) has a brightness of about 0.25 and gets
							' white text.
							If varGraf.PenColor.GetBrightness < 0.45 Then
								stileFont = "style=""color:#FFFFFF"" "
							Else
								stileFont = ""
							End If

							Contenuto.Append("<TR bgcolor=""" & Metodi.GetHexColor(varGraf.PenColor) & """><TD " & stileFont & "colspan=""2"">" & varGraf.VarName & "</TD></TR>")
						Next
					End If
					' All generated controls replace the single <%Contenuto%> placeholder of the
					' default page template.
					pagHTML = pagHTML.Replace("<%Contenuto%>", Contenuto.ToString)

					htmlPag.Append(pagHTML)

					sWr.Write(htmlPag.ToString)
					sWr.Close()

				End If
			Next

			' controllo se il file 'local.add' contenente l'indirizzo ip del TWS esiste già
			If System.IO.File.Exists(cartellaHTML & "\local.add") Then
				' controllo se il file è in uso
				If fileInUse(cartellaHTML & "\local.add") Then
					modMain.Logger.Scrivi(Testi.FileInUsoFormat("local.add"), TipoLog.Errore)
					Return False

				Else
					System.IO.File.Delete(cartellaHTML & "\local.add")
				End If
			End If
			Dim tw As New System.IO.StreamWriter(cartellaHTML & "\local.add")
			tw.Write("http://" & Me.IndirizzoLocaleTWS & "/")
			tw.Close()
			Return True

		Else
			Dim frmerr As New frmErrori(aErrori)
			frmerr.ShowDialog()
			Return False
		End If
	End Function

	''' <summary>
	'''   Controllo che le variabili usate nelle varie pagine esistano nello
	'''   zero-net del progetto.
	''' </summary>
	Private Function controllaVariabili() As ArrayList
		Dim aErrori As New ArrayList

		' dichiaro un datatable esclusivamente per ricercare le variabili
		Dim tabVariabili As New DatiVariabili.tDatiDataTable

		' popolo il datatable con le variabili dello zeronet
		For Each m As Modulo In modMain.mVarZNET.Moduli
			For Each vz As VariabileZNET In m.Variabili
				' Lookups match name and address together, so a variable is found only when both
				' agree with a row built from the zero-net.
				tabVariabili.AddtDatiRow(vz.VarName, vz.VarAddress, vz.Descrizione, vz.VarType, vz.Bit)
			Next
		Next

		' scorro ogni pagina
		For Each pag As Page In modMain.Progetto.Pagine
			' ogni pagina è composta da controlli.
			' ogni controllo può usare una o piu' variabili.
			' per ogni controlle ricerco le variabili
			For Each ob As ObjectBase In pag.Oggetti
				If Not ob.Variabili Is Nothing Then
					' An object that has a variable list but no entries in it is an error.
					' Continue For skips the single-variable check for that object.
					If ob.Variabili.Count = 0 Then
						Dim sErrore As String = Testi.NoVariabiliFormat(ob.Tipo.ToString, ob.Left, ob.Top, pag.Nome)
						aErrori.Add(sErrore)
						Continue For

					Else
						' controllo che ogni variabile usata dall'oggetto esista nello zero-net
						' del progetto.
						For Each var As Variabile In ob.Variabili
							' recupero la variabile dello zero-net
							Dim vz As DatiVariabili.tDatiRow = tabVariabili.FindByVarNameVarAddress(var.VarName, var.VarLabel)
							If vz Is Nothing Then
								' se la variabile non è stata trovata memorizzo un errore
								Dim sNoVar As String = Testi.VarNonTrovataFormat(var.VarName, ob.Tipo.ToString, ob.Left, ob.Top, pag.Nome)
								aErrori.Add(sNoVar)
							End If
						Next
					End If
				End If

				If Not ob.Variabile Is Nothing Then
					' An object with a single variable but an empty name is reported as having no
					' variable selected.
					If ob.Variabile.VarName = String.Empty Then
						' nessuna variabile selezionata
						Dim msg As String = Testi.NoVariabileFormat(ob.Tipo.ToString, ob.Left, ob.Top, pag.Nome)
						aErrori.Add(msg)
					ElseIf ob.Variabile.VarName = "$VAR_DUMMY$" Then
						' caso escluso dall'answer books
						Continue For
					Else
						' recupero la variabile dello zero-net
						Dim vz As DatiVariabili.tDatiRow = tabVariabili.FindByVarNameVarAddress(ob.Variabile.VarName, ob.Variabile.VarLabel)
						If vz Is Nothing Then
							' se la variabile non è stata trovata memorizzo un errore
							Dim sNoVar As String = Testi.VarNonTrovataFormat(ob.Variabile.VarName, ob.Tipo.ToString, ob.Left, ob.Top, pag.Nome)
							aErrori.Add(sNoVar)
						End If
					End If
				End If
			Next
		Next
		Return aErrori
	End Function

#Region " Gestione Lettura e Scrittura di file "

	''' <summary>
	'''   Verifica se il file è aperto o meno.
	''' </summary>
	''' <returns>
	'''   True se il file risulta essere aperto.
	''' </returns>
	Private Function fileInUse(ByVal sFile As String) As Boolean
		Dim b As Boolean
		' A file that does not exist is never reported as in use, so a first generation writes
		' everything.
		If System.IO.File.Exists(sFile) Then
			Try
				Dim fh As Integer = FreeFile()
				' LockReadWrite asks for exclusive access, so the open fails whenever another
				' handle has the file open. Any failure, including missing permissions, counts as
				' in use.
				FileOpen(fh, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
				FileClose(fh)
			Catch
				b = True
				Return b
			End Try
		End If
		Return b
	End Function

#End Region

End Class
End Namespace
