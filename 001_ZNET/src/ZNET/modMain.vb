' Starts the program and holds its shared state: Main runs the My application, and Init restores
' the user settings, applies the language read from a separate file to the thread culture, creates
' the main form, attaches the debug logger to that form's error list and then reads the projects
' folder. The settings, main form, logger and current project live in module fields that are read
' through properties after Init. The module also checks the license against channel points, lays
' out controls in a grid and fills combo boxes.
Imports ZNET.Risorse
Imports System.IO
Imports C1.C1Report
Imports ZNET.DataRec
Imports Landador.Utility
Imports Landador.Configurazione
Imports Landador.Grafici
Imports Landador.McLog

Namespace ZNET
Public Module modMain

    ''' <summary>
    ''' LicenzaOpzioneOK uses each value as the key into the license object's indexer.
    ''' </summary>
    Enum LicenzaTipoOpzione
        Matematico = 0
        Allarmi = 1
        Report = 2
        MultiClient = 3 ' Multiclient
    End Enum

#Region "Proprietà"
    Private mFormMain As frmMain
    Private mLogger As Log
    Private mProgetto As Project
    Private mSetting As Settings
    Private Const chLanguage As String = "Language"
    Private Const sezSettings As String = "Settings"
    Private mRender As TD.SandBar.Office2003Renderer = New TD.SandBar.Office2003Renderer
    Private mHTMLHelp As HTMLHelp = New HTMLHelp(App.GetFileApp(Estensioni.Help))
    Friend lm As LicenzaMx = New LicenzaMx(1001)
    Friend mProc As clsProcess = New clsProcess

#End Region

#Region " Main "
    <STAThread()> _
    Sub Main()
        Try
            Dim app As My.MyApp = New My.MyApp
            mProc = New clsProcess
            app.Run(Environment.GetCommandLineArgs)
        Catch ex As Exception
            ' Logger is set only inside Init, so earlier failures reach the message box without
            ' being logged.
            If Logger IsNot Nothing Then Logger.Scrivi(ex.ToString, TipoLog.Errore)
            MsgBox("DataRecorder" & vbCrLf & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Enum.Parse is case-sensitive and throws on an unknown name, so a stored "English" gives
    ''' Languages.English while "english" or any other text falls back to Italiano through the
    ''' Catch.
    ''' </summary>
    Private Function getLanguage() As Languages
        Dim oIni As INI = New INI
        oIni.LoadFile(FileLingua)
        oIni.Sezione = sezSettings
        Try
            Return [Enum].Parse(GetType(Languages), oIni.LeggiChiave(chLanguage, Languages.Italiano.ToString))
        Catch ex As Exception
            Return Languages.Italiano
        End Try
    End Function

#Region " App "
    ''' <summary>
    ''' Order matters: the culture is set before frmMain is created so the form loads its texts in
    ''' that culture, the form must exist before the logger that writes to its error list, and
    ''' ReadProjectFolder needs mSetting to be set.
    ''' </summary>
    Sub Init(ByVal commandLine As System.Collections.ObjectModel.ReadOnlyCollection(Of String))
        Dim Lang As Languages = getLanguage()
        '== Profilazione settings
        Try
            mSetting = UserSettingsBase.Restore(Of Settings)(FileImpostazioni)
            ' Negative coordinates become 0. A missing or unreadable file, or a restored object
            ' with no SettingsFinestra, ends in the Catch, and a fresh Settings is used.
            If mSetting.SettingsFinestra.Left < 0 Then mSetting.SettingsFinestra.Left = 0
            If mSetting.SettingsFinestra.Top < 0 Then mSetting.SettingsFinestra.Top = 0
        Catch Ecc As Exception
            mSetting = New Settings
        End Try

        ' Language is not serialized, so the language file's value is always applied here.
        mSetting.Language = Lang

        '== Imposta la lingua utilizzata da .Net Runtime. Una volta impostata, rimarrà tale fino alla prossima impostazione.
        setLanguage(mSetting.Language)

        '== Teme aspetto GUI                                                                    
        Render.ColorScheme = TD.SandBar.Office2003Renderer.Office2003ColorScheme.Royale

        '== Creazione form principale
        mFormMain = New frmMain

        '== Nuovo logger di Debug
        Logger = New Log("Log - Debug", FileLog, FormMain.ctlLog.lvErrori)
        If Setting.SettingsLog IsNot Nothing Then Logger.Impostazioni = Setting.SettingsLog
        Logger.OrdineLVInvertito = True

        ReadProjectFolder()
    End Sub
#End Region

    ''' <summary>
    ''' Places the visible controls in rows of larg by alt cells with equal horizontal gaps and
    ''' returns the row count. Example: width 500, margine 10, larg 100, five visible: nColonne =
    ''' Min(490 \ 110, 5) = 4 and x = 100 \ 5 = 20, so four controls sit at left 20, 140, 260 and
    ''' 380 with top 10, and the fifth wraps to left 20, top 70; the result is 2.
    ''' </summary>
    Public Function Posiziona(ByVal container As ScrollableControl, ByVal margine As Integer, ByVal larg As Integer, ByVal alt As Integer, ByVal autoscroll As Boolean) As Integer
        Dim i, x, y, nColonne As Integer
        Dim nVisibili As Integer
        Dim nRighe As Integer = 1
        Dim Top As Integer = margine
        '== Calcolo numero colonne. Quelle invisibili, non vengono calcolate nel numero totale
        For i = 0 To container.Controls.Count - 1
            If container.Controls(i).Visible Then
                nVisibili += 1
            End If
        Next

        ' With no visible controls nColonne is 0, nothing moves and 1 is returned.
        nColonne = Math.Min((container.Width - margine) \ (larg + margine), nVisibili)

        x = (container.Width - nColonne * larg) \ (nColonne + 1)
        y = x

        '=== Congela l'aspetto grafico durante la rilocazione dei controlli
        container.SuspendLayout()
        container.AutoScroll = False

        '== Sposta i controlli
        For i = 0 To container.Controls.Count - 1
            If container.Controls(i).Visible Then
                container.Controls(i).Left = y
                container.Controls(i).Top = Top
                nVisibili -= 1
                ' Leaving right after the last visible control stops the wrap below from counting
                ' an empty row.
                If nVisibili = 0 Then Exit For
                y += larg + x
                ' Wraps only when the next cell plus a trailing gap would pass the right edge;
                ' exactly reaching it still fits.
                If y + larg + x > container.Width Then
                    nRighe += 1
                    y = x
                    Top += alt + margine
                End If
            End If
        Next

        ' Top is the last row's top, so this tests that row's bottom against the height.
        If Top + alt > container.Height AndAlso autoscroll Then
            container.AutoScroll = True
        End If

        container.ResumeLayout(True)
        Return nRighe
    End Function

    Private Sub setLanguage(ByVal l As Languages)
        Dim Culture, CultureGUI As String
        ' Only English picks English cultures; any other value gives Italian.
        Select Case l
            Case Languages.English
                Culture = "en-GB"
                CultureGUI = "en"
            Case Else
                Culture = "it-IT"
                CultureGUI = "it"
        End Select

        '== Assegna le impostazioni internazionali al Thread corrente (esegue lo switch tra lingue a runtime)
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(Culture)   'La stringa di culture è importante, non si può impostare ad esempio "en"
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(CultureGUI)   'Culture per le stringhe non formattate dal .Text dei contorlli (es. menù, finestre, ...)
    End Sub

#Region " Canali "
    Friend Function ChannelIsDigital(ByVal c As DataRecDS.ChannelsRow) As Boolean
        Return c.DataTypeRow.IDDataType = Modbus.TipoDiDati.eDIGIT
    End Function
#End Region

#Region " Gestione settings "
    Private Const sezImpostazioni As String = "Impostazioni"
    Private Const chCartellaProgetti As String = "CartellaProgetti"

    ''' <summary>
    ''' Writes only the projects folder key; the file is loaded first so the save starts from its
    ''' current content.
    ''' </summary>
    Sub WriteProjectFolder()
        Dim ini As INI = New INI(FileImpostazioniZNET)
        ini.LoadFile()
        Dim CartellaDefault As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & Res.Testi.ProgettiZNET3
        ini.Sezione = sezImpostazioni
        ini.ScriviChiave(chCartellaProgetti, Setting.CartellaProgetti)
        ini.SaveFile()
    End Sub

    ''' <summary>
    ''' Defaults to a folder under the user's Documents. A missing folder is created only when it
    ''' equals DefaultCartellaProgetti; any other missing folder, the Documents default included, is
    ''' replaced by DefaultCartellaProgetti, which is created if needed. The replacement is not
    ''' saved here.
    ''' </summary>
    Sub ReadProjectFolder()
        Dim ini As INI = New INI(FileImpostazioniZNET)
        ini.LoadFile()
        Dim CartellaDefault As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & Res.Testi.ProgettiZNET3
        ini.Sezione = sezImpostazioni
        Setting.CartellaProgetti = ini.LeggiChiave(chCartellaProgetti, CartellaDefault)
        If Not Directory.Exists(Setting.CartellaProgetti) Then
            If Setting.CartellaProgetti = Settings.DefaultCartellaProgetti Then
                Directory.CreateDirectory(Settings.DefaultCartellaProgetti)
            Else
                Setting.CartellaProgetti = Settings.DefaultCartellaProgetti
                If Not Directory.Exists(Setting.CartellaProgetti) Then
                    Directory.CreateDirectory(Settings.DefaultCartellaProgetti)
                End If
            End If
        End If
    End Sub

#End Region

#Region " Licenza "
    ''' <summary>
    ''' Channel count of the open project, or 0 when none is open.
    ''' </summary>
    Public Function PuntiApp() As Integer
        Dim Val As Integer = 0
        If Progetto IsNot Nothing Then
            Val = Progetto.Canali.Count
        End If
        Return Val
    End Function

    ''' <summary>
    ''' If updating other instances' usage throws, the result is True. With MultiClient, 40 channels
    ''' here and 25 elsewhere are checked as 65; without it, any points used elsewhere give False
    ''' whatever the count here.
    ''' </summary>
    Function LicenzaOK() As Boolean
        lm.FindLicence()
        '== Aggiornamento punti usati da altre istanze
        Try
            mProc.Update()
        Catch ecc As Exception
            Return True
        End Try

        If LicenzaOpzioneOK(LicenzaTipoOpzione.MultiClient) Then
            '== Licenza multipunto di server e clients
            Return lm.CheckLicense(PuntiApp() + mProc.UsedPoints)
        Else            '== Versione con solo server (1 solo user)
            If mProc.UsedPoints > 0 Then
                Return False
            Else
                Return lm.CheckLicense(PuntiApp())
            End If
        End If
    End Function

    Function LicenzaOpzioneOK(ByVal i As LicenzaTipoOpzione) As Boolean
        Return lm(i)
    End Function
#End Region

#Region " Proprietà "
    '=== File di lavoro (Main, Lingua, Log)
    ''' <summary>Cartella in Application Data, dove viene salvato il file xml di lavoro (main, Recenti, Lingua)</summary>
    Private mCartellaImpostazioni As String = String.Empty
    Private mCartellaProgetti As String = String.Empty
    ''' <summary>
    ''' Computed, and the folder created, once on first access; the resource name is appended to the
    ''' ApplicationData path with no separator added.
    ''' </summary>
    Public ReadOnly Property CartellaImpostazioni() As String
        Get
            If String.IsNullOrEmpty(mCartellaImpostazioni) Then
                '== Multi User. Utilità solo per i-RackView e DataRecorder che sono applicazioni multiuser e multimonitor (su pc legati in DA/SA).
                '== Serve a dargli l'informazione che saranno installate tutte su disco C (es. C:\ZNET), e non in locale sull'utente. In caso di DA/SA, ciò permette che 
                '== il primo utente faccia girare il programma e salvi le impostazioni su disco, e gli altri utenti non si debbano creare una nuova directory.
                '== N.b. Non sono user friendly le impostazioni e saranno sempre gli stessi su tutti i PC.
                mCartellaImpostazioni = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Res.CommonRes.ZNET_AppDataFolder
                If Not Directory.Exists(mCartellaImpostazioni) Then Directory.CreateDirectory(mCartellaImpostazioni)
            End If
            Return mCartellaImpostazioni
        End Get
    End Property

    ''' <summary>
    ''' Restored in Init; FileLingua feeds getLanguage and FileImpostazioniZNET stores the projects
    ''' folder.
    ''' </summary>
    Public ReadOnly Property FileImpostazioni() As String
        Get
            Return CartellaImpostazioni & Res.CommonRes.DRFileName & ".ini"
        End Get
    End Property

    Public ReadOnly Property FileLingua() As String
        Get
            Return CartellaImpostazioni & Res.CommonRes.DRFileName & ".Language.ini"
        End Get
    End Property

    Public ReadOnly Property FileImpostazioniZNET() As String
        Get
            Return CartellaImpostazioni & Res.CommonRes.ZNETFileName & ".ini"
        End Get
    End Property

    Public ReadOnly Property FileLog() As String
        Get
            ' ChangeExtension replaces any extension on the combined path with .log, or appends
            ' .log if there is none.
            Return Path.ChangeExtension(CartellaImpostazioni & App.Assembly, "log")
        End Get
    End Property

    Public Property Progetto() As Project
        Get
            Return mProgetto
        End Get
        Set(ByVal value As Project)
            mProgetto = value
        End Set
    End Property

    Public ReadOnly Property FormMain() As frmMain
        Get
            Return mFormMain
        End Get
    End Property

    Public Property Logger() As Log
        Get
            Return mLogger
        End Get
        Set(ByVal value As Log)
            mLogger = value
        End Set
    End Property

    Public ReadOnly Property Render() As TD.SandBar.Office2003Renderer
        Get
            Return mRender
        End Get
    End Property

    ''' <summary>
    ''' Nothing until Init runs; Init always assigns it, either restored or new.
    ''' </summary>
    Public ReadOnly Property Setting() As Settings
        Get
            Return mSetting
        End Get
    End Property

    Public Property HTMLHelp() As HTMLHelp
        Get
            Return mHTMLHelp
        End Get
        Set(ByVal value As HTMLHelp)
            mHTMLHelp = value
        End Set
    End Property
#End Region

#Region " Gestione comboBox "
    ''' <summary>
    ''' Appends without clearing, taking the second column of each row, the column
    ''' SetDataSourceCombo displays.
    ''' </summary>
    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal dt As DataTable)
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            cmb.Items.Add(dt.Rows(i).Item(1))
        Next
    End Sub

    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal s() As Integer)
        Dim i As Integer
        For i = 0 To s.Length - 1
            cmb.Items.Add(s(i).ToString)
        Next
    End Sub

    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal s() As String)
        Dim i As Integer
        For i = 0 To s.Length - 1
            cmb.Items.Add(s(i))
        Next
    End Sub

    ''' <summary>
    ''' Column 0 is the value and column 1 the text, so the table needs at least two columns.
    ''' </summary>
    Public Sub SetDataSourceCombo(ByVal cb As ComboBox, ByVal dt As DataTable)
        cb.DataSource = dt
        cb.ValueMember = dt.Columns(0).ToString
        cb.DisplayMember = dt.Columns(1).ToString
    End Sub
#End Region

End Module
End Namespace
