Imports System.IO
Imports Landador
Imports Landador.Configurazione
Imports Landador.Testi
Imports Landador.Extensions
Imports Dratefen

Namespace Finestre

  ''' <summary>
  ''' Console window that lists the files of a project folder in a grid, each with a button that
  ''' launches a separate runtime executable on that file, and keeps a numbered recent-projects menu
  ''' persisted in an INI file.
  ''' </summary>
  Public Class frmMainConsole

#Region "Costanti"

    Private Const sezImpostazioniFinestra As String = "Impostazioni Finestra"
    Private Const sezFileRecenti As String = "FileRecenti"
    Private Const chFileRec As String = "FileRec"
    ''' <summary>
    ''' Cap on recent entries: loading reads keys FileRec0 to FileRec8, and aggiornaFileRecenti
    ''' drops the tenth item. With at most 9 entries, every menu prefix "&amp;n " is exactly three
    ''' characters long.
    ''' </summary>
    Private Const MAX_FILE_RECENTI As Integer = 9

#End Region

#Region "Attributi"

    ''' <summary>
    ''' Full path of the chosen project file. It is set by the open dialog or a recent-file click
    ''' just before leggiProgetto runs.
    ''' </summary>
    Private mFileProgetto As String = String.Empty
    ''' <summary>
    ''' Project folder with a trailing separator. A non-blank value is what chiudiProgetto and
    ''' SetText treat as a project being open.
    ''' </summary>
    Private mCartellaProgetto As String = String.Empty
    ''' <summary>
    ''' One hosted button per grid data row. Buttons are repositioned on every paint and disposed in
    ''' chiudiProgetto.
    ''' </summary>
    Private mButtonList As New List(Of HostedControl)
    ''' <summary>
    ''' A single shared delegate instance, so that RemoveHandler with this same object detaches
    ''' handlers added in caricaFileRecenti and aggiornaFileRecenti.
    ''' </summary>
    Private EventHandlerFileRecenti As New EventHandler(AddressOf miFileRecentiClick)

#End Region

#Region "Eventi della form"

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Timer1Secondo.Start()
      Me.Icon = Res.CommonRes.IconConsole
      miAiutoAbout.Text &= App.Descrizione & " ..."
      ' Config.Init runs before the recent list is read from Config.FileImpostazioni.
      Config.Init()
      caricaFileRecenti()
      SetText()
      With Me.grid
        .SetData(0, 1, TestiComuni.Progetto)
        .Rows.DefaultSize = 30
      End With
    End Sub

    ''' <summary>
    ''' Saves the recent list to the INI first, then the global settings.
    ''' </summary>
    Private Sub frm_Closing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
      Timer1Secondo.Stop()
      Me.salvaFileRecenti()
      Config.SalvaImpostazioniGlobali()
    End Sub

#End Region

#Region "Funzionalità"

    Private Sub Timer1Secondo_Tick(sender As Object, e As EventArgs) Handles Timer1Secondo.Tick
      slOra.Text = Now.ToLongTimeString
      slData.Text = Now.ToShortDateString
    End Sub

    Private Sub miFileApri_Click(sender As Object, e As EventArgs) Handles miFileApri.Click, tbApri.Click
      Dim ofd As New OpenFileDialog
      ofd.CheckFileExists = True
      ofd.Title = TestiNs.TestiLoc.frmMain.ApriProgetto
      ofd.InitialDirectory = Config.CartellaProgetti
      ofd.FileName = String.Empty
      Dim estensione As String = String.Empty
      ' Builds a pattern list such as "*.a;*.b;" from the project extensions. The next line trims
      ' the trailing semicolon to give "*.a;*.b".
      For i As Integer = 0 To AppRes2.EXT_PROGETTO.Length - 1
        estensione &= "*" & AppRes2.EXT_PROGETTO(i) & ";"
      Next
      estensione = estensione.Substring(0, estensione.Length - 1)
      ' Produces a single "label (patterns)|patterns" filter entry, which is why FilterIndex is 1.
      Dim Filtro As String = TestiComuni.Progetto & " " & AppRes2.NOME_TIPO_PROGETTO(0) & " (" & estensione & ")|" & estensione
      ofd.Filter = Filtro
      ofd.DefaultExt = AppRes2.EXT_PROGETTO(0)
      ofd.FilterIndex = 1
      ofd.AddExtension = True
      If ofd.ShowDialog = DialogResult.OK Then
        mFileProgetto = ofd.FileName
        leggiProgetto()
      End If
      ofd = Nothing
    End Sub

    Private Sub miFileEsci_Click(sender As Object, e As EventArgs) Handles miFileEsci.Click, tbEsci.Click
      Me.Close()
    End Sub

#End Region

#Region "Informazioni sull'applicazione"

    Private Sub miAiutoAbout_Click(sender As Object, e As EventArgs) Handles miAiutoAbout.Click
      Dim frm As New Landador.Finestre.frmAbout
      frm.BorderStyleImage = BorderStyle.None
      frm.LogoImage = Res.CommonRes.LogoAboutConsole
      frm.Web = Res.CommonRes.CompanyWEB
      frm.Email = Res.CommonRes.CompanyEmail
      frm.ApplicationName = Configurazione.App.Descrizione
      Dim beta As String = String.Empty
      ' A nonzero build marks a beta. For example, build 3 shows the version followed by " (Beta
      ' 3)".
      If App.Build > 0 Then
        beta = " (Beta " & App.Build & ")"
      End If
      frm.Version = App.VersioneFormattata & beta
      frm.Company = Res.CommonRes.CompanyFullName
      frm.Copyright = Res.CommonRes.CompanyCopyright
      frm.ByLandador = True
      frm.ShowDialog(Me)
    End Sub

#End Region

#Region "Funzioni private"

    ''' <summary>
    ''' Asks each hosted button to update its position on every grid paint, so the buttons stay
    ''' aligned with their cells.
    ''' </summary>
    Private Sub grid_Paint(sender As Object, e As PaintEventArgs) Handles grid.Paint
      For Each ctrl As HostedControl In mButtonList
        ctrl.UpdatePosition()
      Next
    End Sub

    ''' <summary>
    ''' Closes any open project, moves the file to the top of the recents, then fills one grid row
    ''' per matching file in its folder. Column 1 holds the name without extension, with the full
    ''' path as user data; column 2 holds an open button.
    ''' </summary>
    Private Sub leggiProgetto()
      Me.chiudiProgetto()
      aggiornaFileRecenti(mFileProgetto)
      mCartellaProgetto = Path.GetDirectoryName(mFileProgetto) & Path.DirectorySeparatorChar
      Dim filelist As List(Of String) = New List(Of String)
      filelist.AddRange(Directory.GetFiles(mCartellaProgetto, "*" & Res.CommonRes.ZNET_EXT_DR))
      ' A GetFiles wildcard pattern can also return names whose extension merely starts with the
      ' given one. Exact matches are kept by walking backwards, so RemoveAt never shifts an
      ' unvisited index.
      For i As Integer = filelist.Count - 1 To 0 Step -1
        If Not filelist(i).EndsWith(Res.CommonRes.ZNET_EXT_DR) Then
          filelist.RemoveAt(i)
        End If
      Next
      With Me.grid
        .Cols.Count = 3
        .Rows.Fixed = 1
        ' One fixed header row plus one row per file. For example, 4 files give 5 rows, with data
        ' in rows 1 to 4.
        .Rows.Count = filelist.Count + .Rows.Fixed
        For i As Integer = 0 To filelist.Count - 1
          .SetData(i + 1, 1, Path.GetFileNameWithoutExtension(filelist(i)))
          .SetUserData(i + 1, 1, filelist(i))
          Dim btn As New Button
          btn.BackColor = Drawing.SystemColors.Control
          btn.Text = TestiNs.Console.Apri
          ' The tag holds the grid row, which button_Click uses to read back the full path.
          btn.Tag = i + 1
          AddHandler btn.Click, AddressOf button_Click
          mButtonList.Add(New HostedControl(Me.grid, btn, i + 1, 2))
        Next
      End With
      Me.miFileChiudi.Visible = True
      Me.tbChiudi.Visible = True
      SetText()
    End Sub

    Private Sub chiudiProgetto()
      ' An empty folder means no project is open. The grid and buttons are left
      ' untouched then.
      If Not mCartellaProgetto.IsEmptyOrWhiteSpace Then 'Progetto aperto
        mCartellaProgetto = String.Empty
        With Me.grid
          .Cols.Count = 3
          ' Handlers are detached and buttons disposed before the grid's controls and the list are
          ' cleared, so no clicks still reach button_Click.
          For i As Integer = 0 To Me.mButtonList.Count - 1
            RemoveHandler Me.mButtonList(i).Control.Click, AddressOf button_Click
            Me.mButtonList(i).Control.Dispose()
          Next
          .Controls.Clear()
          Me.mButtonList.Clear()
          .Rows.Fixed = 1
          .Rows.Count = .Rows.Fixed
        End With
        Me.miFileChiudi.Visible = False
        Me.tbChiudi.Visible = False
        SetText()
      End If
    End Sub

    ''' <summary>
    ''' Maps the clicked button's tag (its grid row) to the path stored with SetUserData and
    ''' launches the runtime on it.
    ''' </summary>
    Private Sub button_Click(sender As Object, e As EventArgs)
      Dim i As Integer = CInt(DirectCast(sender, Button).Tag)
      Me.AvviaDR(Me.grid.GetUserData(i, 1).ToString)
    End Sub

    ''' <summary>
    ''' Writes each menu label without its three-character "&amp;n " prefix as FileRec0, FileRec1
    ''' and so on. Any exception from SaveFile is swallowed, so closing continues.
    ''' </summary>
    Private Sub salvaFileRecenti()
      Dim ini As New Configurazione.INI(Config.FileImpostazioni)
      ini.LoadFile()
      ini.Sezione = "Impostazioni"
      ini.Sezione = sezFileRecenti
      With Me.miFileProgettiRecenti.DropDownItems
        For i As Integer = 0 To .Count - 1
          ini.ScriviChiave(chFileRec & i, .Item(i).Text.Substring(3))
        Next
      End With
      Try
        ini.SaveFile()
      Catch ex As Exception
      End Try
    End Sub

    Private Sub caricaFileRecenti()
      Dim ini As New Configurazione.INI(Config.FileImpostazioni)
      ini.LoadFile()
      ini.Sezione = "Impostazioni"
      ini.Sezione = sezFileRecenti
      Dim fname As String
      Dim numfilerecenti As Integer = 1
      With Me.miFileProgettiRecenti.DropDownItems
        For i As Integer = 0 To MAX_FILE_RECENTI - 1
          fname = ini.LeggiChiave(chFileRec & i, "")
          ' Skips blank keys and files that no longer exist. Numbering stays contiguous: if
          ' FileRec1 is missing, FileRec2 is shown as "&2".
          If fname.Length > 0 AndAlso File.Exists(fname) Then
            .Add("&" & numfilerecenti & " " & fname, Nothing, EventHandlerFileRecenti)
            numfilerecenti += 1
          End If
        Next
      End With
    End Sub

    ''' <summary>
    ''' Inserts the file at the top, removes its older duplicate, renumbers the remaining entries
    ''' and trims the list to MAX_FILE_RECENTI.
    ''' </summary>
    Private Sub aggiornaFileRecenti(nomeFile As String)
      Dim i As Integer
      With Me.miFileProgettiRecenti.DropDownItems
        Dim file As New ToolStripMenuItem("&1 " & nomeFile, Nothing, EventHandlerFileRecenti)
        .Insert(0, file)
        For i = 1 To .Count - 1
          ' The duplicate check still uses the old labels. An item at index k before the insert
          ' was labelled "&(k+1)", and after shifting it sits at index k+1, so at index i the
          ' expected label is "&i name".
          If .Item(i).Text = "&" & i & " " & nomeFile Then
            RemoveHandler .Item(i).Click, EventHandlerFileRecenti
            .RemoveAt(i)
            Exit For
          End If
        Next
        For i = 1 To .Count - 1
          ' Substring(2) keeps " name", and the item gets number i+1. For example, "&1 x" at index
          ' 1 becomes "&2 x".
          .Item(i).Text = "&" & i + 1 & .Item(i).Text.Substring(2)
        Next
        ' Count equals 10 only when a new file pushed a full list over the cap, so the last item
        ' is removed.
        If .Count = MAX_FILE_RECENTI + 1 Then
          RemoveHandler .Item(MAX_FILE_RECENTI).Click, EventHandlerFileRecenti
          .RemoveAt(MAX_FILE_RECENTI)
        End If
      End With
    End Sub

    Private Sub miFileRecentiClick(sender As Object, e As EventArgs)
      ' Strips the "&n " prefix to recover the path.
      mFileProgetto = DirectCast(sender, ToolStripMenuItem).Text.Substring(3)
      leggiProgetto()
    End Sub

#End Region

    Private Sub miFileChiudi_Click(sender As Object, e As EventArgs) Handles miFileChiudi.Click, tbChiudi.Click
      chiudiProgetto()
    End Sub

    ''' <summary>
    ''' The title shows the project file path while a folder is set, otherwise the application
    ''' version.
    ''' </summary>
    Public Sub SetText()
      Dim newtext As String = " " & Configurazione.App.Descrizione
      If mCartellaProgetto.IsNotEmptyOrWhiteSpace Then
        newtext &= " - " & mFileProgetto
      Else
        newtext &= " - " & Configurazione.App.VersioneFormattata
      End If
      Me.Text = newtext
    End Sub

    ''' <summary>
    ''' Picks the executable base name from Config.DrToStart. A non-blank project path is passed
    ''' wrapped in double quotes so that spaces survive as a single argument.
    ''' </summary>
    Public Sub AvviaDR(progetto As String)
      Dim nomeRUN As String = String.Empty
      Select Case Config.DrToStart
        Case Config.DrType.Standard
          nomeRUN = "DR"
        Case Config.DrType.OPC
          nomeRUN = "DR_OPC"
        Case Config.DrType.OPCUA
          nomeRUN = "DR_OPCUA"
      End Select
      If progetto.IsNotEmptyOrWhiteSpace Then
        avviaApplicazione(nomeRUN, Configurazione.App.Directory & nomeRUN & ".exe", Chr(34) & progetto & Chr(34))
      Else
        avviaApplicazione(nomeRUN, Configurazione.App.Directory & nomeRUN & ".exe")
      End If
    End Sub

    ''' <summary>
    ''' If a process with this name already has a window title containing the unquoted argument,
    ''' that window is activated instead of starting a new instance. If the process lookup throws,
    ''' nothing happens. A path to a missing file shows an error message, and an empty path does
    ''' nothing.
    ''' </summary>
    Private Sub avviaApplicazione(ByVal nome As String, ByVal path As String, Optional ByVal arguments As String = "", Optional ByVal workingdirectory As String = "")
      Dim processAppl As Process() = Nothing
      Dim processApplItem As Process
      Try
        processAppl = Process.GetProcessesByName(nome)
      Catch ex As Exception
        Return
      End Try
      If (processAppl.Length > 0 AndAlso Not String.IsNullOrEmpty(arguments)) Then
        ' Quotes are removed because the window title is matched against the bare path.
        Dim argv As String = arguments.Replace(Chr(34), "")
        For Each processApplItem In processAppl
          If processApplItem.MainWindowTitle.Contains(argv) Then
            Try
              AppActivate(processApplItem.Id)
            Catch ex As Exception
            End Try
            Exit Sub
          End If
        Next
      End If
      Dim info As ProcessStartInfo
      If (path.Length > 0) Then
        If (File.Exists(path)) Then
          info = New ProcessStartInfo
          info.FileName = path
          If (arguments.Length > 0) Then
            info.Arguments = arguments
          End If
          If (workingdirectory.Length > 0) Then
            info.WorkingDirectory = workingdirectory
          End If
          Process.Start(info)
        Else
          MessageBox.Show(TestiNs.TestiLoc.frmMain.FileNonEsiste.FormatWith(path), Testi.TestiComuni.Errore, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      End If
    End Sub

  End Class

End Namespace
