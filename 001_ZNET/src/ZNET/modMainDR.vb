Option Infer On
Imports System.Globalization
Imports System.Threading
Imports Landador.Configurazione
Imports Landador.McLog
Imports System.IO
Imports System.Windows.Forms
Imports Landador.Utility
Imports ZNET.DataRec.DataRecDS
Imports System.Reflection

Namespace ZNET
Module modMainDR


#Region "Members"

    ''' <summary>
    ''' FormMain di DataRecorder
    ''' </summary>
    Private mFormMain As frmMain

    ''' <summary>
    ''' Classe che gestisce il Log dell'applicazione
    ''' </summary>
    Private mLogger As Log

    ''' <summary>
    ''' Helper per l'apertura dei file .chm
    ''' </summary>
    Private mHTMLHelp As New Landador.Configurazione.HTMLHelp(App.GetFileApp(Estensioni.HTMLHelp))


    ''' <summary>
    ''' Oggetto Licenza utilizzato
    ''' </summary>
    Private mLicenzaMx As New LicenzaMx(1001)
    Friend mProc As New clsProcess

    ''' <summary>
    ''' Progetto aperto
    ''' </summary>
    Private mProgetto As Project

    ''' <summary>
    ''' Oggetto che gestisce le impostazioni dell'applicazione.
    ''' Rappresenta quello che precedentemente era il file di inizializzazione
    ''' </summary>
    Private mSetting As Settings

    Private mCartellaProgetti As String = String.Empty

    Private mGradientColor2 As System.Drawing.Color = Color.FromArgb(255, 129, 169, 226)
    Private mGradientColor1 As System.Drawing.Color = Color.FromArgb(255, 221, 236, 254)

#End Region

#Region "Constants and Strings"

    Private Const chLanguage As String = "Language"
    Private Const sezSettings As String = "Settings"
    ''' <summary>
    ''' Sezione della chiave della Directory Progetti
    ''' </summary>
    Private Const sezImpostazioni As String = "Impostazioni"

    ''' <summary>
    ''' Chiave che identifica la Cartella in cui salvare i Progetti ZNET
    ''' </summary>
    Private Const chCartellaProgetti As String = "CartellaProgetti"

#End Region

#Region "Properties"

    ''' <summary>
    ''' FormMain di DataRecorder
    ''' </summary>
    Public ReadOnly Property FormMain() As frmMain
        Get
            Return mFormMain
        End Get
    End Property

    Public ReadOnly Property GradientColor2 As System.Drawing.Color
        Get
            Return mGradientColor2
        End Get
    End Property

    Public ReadOnly Property GradientColor1 As System.Drawing.Color
        Get
            Return mGradientColor1
        End Get
    End Property

    ''' <summary>
    ''' Classe che gestisce il Log dell'applicazione
    ''' </summary>
    Public ReadOnly Property Logger() As Log
        Get
            Return mLogger
        End Get
    End Property

    ''' <summary>
    ''' Progetto aperto
    ''' </summary>
    Public Property Progetto() As Project
        Get
            Return mProgetto
        End Get
        Set(ByVal Value As Project)
            mProgetto = Value
            setLogger()
        End Set
    End Property

    ''' <summary>
    ''' Oggetto che gestisce le impostazioni dell'applicazione.
    ''' Rappresenta quello che precedentemente era il file di inizializzazione
    ''' </summary>
    Public ReadOnly Property Setting() As Settings
        Get
            Return mSetting
        End Get
    End Property

    ''' <summary>
    ''' Helper per l'apertura dei file .chm
    ''' </summary>
    ''' <remarks>Deve essere accessibile alle Form derivate da File utilizzare File.HTMLHelp</remarks>
    Public Property HTMLHelp() As Landador.Configurazione.HTMLHelp
        Get
            Return mHTMLHelp
        End Get
        Set(ByVal Value As Landador.Configurazione.HTMLHelp)
            mHTMLHelp = Value
        End Set
    End Property

    ''' <summary>
    ''' Oggetto Licenza utilizzato
    ''' </summary>
    Friend ReadOnly Property LicenzaMx() As LicenzaMx
        Get
            Return mLicenzaMx
        End Get
    End Property

#End Region

    Private Function isProcessCommandLine() As Boolean
        Return False
    End Function


    ''' <summary>
    ''' Main Method
    ''' </summary>
    Public Sub Main()
        ' isProcessCommandLine always returns False, so the application always starts.
        If Not isProcessCommandLine() Then
            Try
                Dim Avvio As New My.MyApp
                mProc = New clsProcess
                Avvio.Run(Environment.GetCommandLineArgs())
            Catch ex As Exception
                ' The logger exists only after Init, so errors before that go only to the message
                ' box.
                If Logger IsNot Nothing Then
                    Logger.WriteException(ex.ToString)
                End If
                MsgBox("DataRecorder" & vbCrLf & vbCrLf & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Init necessario per lettura file di Impostazioni e Settaggio cultura
    ''' </summary>
    Private Function getLanguage() As Languages
        Dim Ini As New INI
        Ini.LoadFile(FileLingua)
        Ini.Sezione = sezSettings
        Dim l As Languages
        Try
            l = [Enum].Parse(GetType(Languages), Ini.LeggiChiave(chLanguage, Languages.Italiano.ToString))
        Catch ex As Exception
            l = Languages.Italiano
        End Try
        Return l
    End Function
    ''' <summary>
    ''' The order matters. The language must be applied before frmMain is created so the form loads
    ''' with that culture. The logger needs the form's ctlLog, and ReadProjectFolder needs mSetting.
    ''' </summary>
    Public Sub Init()
        Dim l As Languages = getLanguage()
        Try
            ' An unreadable or missing settings file gives default settings. Negative window
            ' coordinates are clamped to 0 so the window does not open off the left or top edge.
            mSetting = Landador.Configurazione.UserSettingsBase.Restore(Of Settings)(FileImpostazioni)
            If mSetting.SettingsFinestra.Left < 0 Then mSetting.SettingsFinestra.Left = 0
            If mSetting.SettingsFinestra.Top < 0 Then mSetting.SettingsFinestra.Top = 0
        Catch ex As Exception
            mSetting = New Settings
        End Try
        ' The language from its own file always overrides the one restored with the settings.
        mSetting.Language = l
        setLanguage(mSetting.Language)

        mFormMain = New frmMain

        mLogger = New Landador.McLog.Log("Log - Debug", FileLog, mFormMain.ctlLog)
        mFormMain.ctlLog.Log = mLogger
        If mSetting.SettingsLog IsNot Nothing Then
            mLogger.Impostazioni = mSetting.SettingsLog
        End If
        mLogger.OrderInverted = True
        ReadProjectFolder()
    End Sub

    ''' <summary>
    ''' Imposta il Logger
    ''' </summary>
    Private Sub setLogger()
        Dim fLog As String = String.Empty
        If mProgetto Is Nothing Then
            fLog = FileLog
        Else
            fLog = IO.Path.ChangeExtension(mProgetto.DR.File, "log")
        End If
        Dim ImpLog As ImpostazioniLog = Nothing
        If mLogger IsNot Nothing Then ImpLog = mLogger.Impostazioni

        ' Pending entries are flushed before disposal so nothing written to the old file is lost.
        mLogger.Flush()
        mLogger.Dispose()
        mLogger = Nothing

        mLogger = New Landador.McLog.Log("Log - Debug", fLog, mFormMain.ctlLog)
        mFormMain.ctlLog.Log = mLogger
        If ImpLog IsNot Nothing Then mLogger.Impostazioni = ImpLog
        mLogger.OrderInverted = True
    End Sub

    ''' <summary>
    ''' Funzione per il posizionamento dell'oggetto sul form
    ''' </summary>
    ''' <param name="container">Container in cui posizionare gli oggetti</param>
    ''' <param name="margine">Margine iniziale, orizzontale e verticale in pixel</param>
    ''' <param name="larg">Larghezza del controllo da posizionare</param>
    ''' <param name="alt">Altezza del controllo da posizionare</param>
    ''' <param name="autoscroll">Indica se visualizzare la barra di scorrimento al temine o meno</param>
    ''' <returns>Numero di righe occupate dai controlli</returns>
    Public Function Posiziona(ByVal container As ScrollableControl, ByVal margine As Integer, ByVal larg As Integer, ByVal alt As Integer, ByVal autoscroll As Boolean) As Integer
        Dim Righe As Integer = 1
        Dim i As Integer
        Dim vert As Integer = margine
        Dim conta As Integer
        For i = 0 To container.Controls.Count - 1
            If container.Controls(i).Visible Then conta += 1
        Next
        Dim num_controlli_orizzontali As Integer = Math.Min((container.Width - margine) \ (larg + margine), conta)
        Dim margine_laterale As Integer = (container.Width - num_controlli_orizzontali * larg) \ (num_controlli_orizzontali + 1)
        Dim oriz As Integer = margine_laterale
        container.SuspendLayout()
        ' AutoScroll is off while placing so scrolling does not shift the positions being set.
        container.AutoScroll = False
        For i = 0 To container.Controls.Count - 1
            If container.Controls(i).Visible Then
                container.Controls(i).Left = oriz
                container.Controls(i).Top = vert
                conta -= 1
                If conta = 0 Then Exit For
                oriz += larg + margine_laterale
                ' A control wraps to a new row when it and its gap would pass the right edge.
                If oriz + larg + margine_laterale > container.Width Then
                    Righe += 1
                    oriz = margine_laterale
                    vert += alt + margine
                End If
            End If
        Next
        ' Scrolling is enabled only when rows reach past the height and the caller asked for it.
        If vert + alt > container.Height Then
            If autoscroll Then
                container.AutoScroll = True
            End If
        End If
        container.ResumeLayout(True)
        Return Righe
    End Function

    ''' <summary>
    ''' Setta la Lingua
    ''' </summary>
    Private Sub setLanguage(ByVal l As Languages)
        Dim Culture, UICulture As String
        Select Case l
            Case Languages.English
                Culture = "en-GB"
                UICulture = "en"
            Case Else
                Culture = "it-IT"
                UICulture = "it"
        End Select
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(Culture)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(UICulture)
    End Sub

    ''' <summary>
    ''' Controlla se il canale n si riferisce a un canale digitale
    ''' </summary>
    Friend Function ChannelIsDigital(ByVal c As ChannelsRow) As Boolean
        Return c.DataTypeRow.IDDataType = 0
    End Function

    Public Sub WriteProjectFolder()
        ' The file is loaded before the key is written so the save starts from its current
        ' content.
        Dim Ini As New INI(FileImpostazioniZNET)
        Ini.LoadFile()
        Ini.Sezione = sezImpostazioni
        Ini.ScriviChiave(chCartellaProgetti, mSetting.CartellaProgetti)
        Ini.SaveFile()
    End Sub

    ''' <summary>
    ''' Legge la Directory Progetti
    ''' </summary>
    Public Sub ReadProjectFolder()
        Dim Ini As New Landador.Configurazione.INI(FileImpostazioniZNET)
        Ini.LoadFile()
        Ini.Sezione = sezImpostazioni
        mSetting.CartellaProgetti = Ini.LeggiChiave(Of String)(chCartellaProgetti, Settings.DefaultCartellaProgetti)
        If Not Directory.Exists(mSetting.CartellaProgetti) Then
            If Setting.CartellaProgetti = Settings.DefaultCartellaProgetti Then
                Directory.CreateDirectory(Settings.DefaultCartellaProgetti)
            Else
                Setting.CartellaProgetti = Settings.DefaultCartellaProgetti
                If Not Directory.Exists(Setting.CartellaProgetti) Then Directory.CreateDirectory(Settings.DefaultCartellaProgetti)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Punti utilizzati dall'applicazione
    ''' </summary>
    Public Function PuntiApp() As Integer
        Dim Punti As Integer = 0
        If Progetto IsNot Nothing Then
            Punti = Progetto.Canali.Count
        End If
        Return Punti
    End Function

    ''' <summary>
    ''' Controlla se i punti della licenza sono sufficienti alla DR e nel caso venisse utilizzato
    ''' Script (2 punti sullo stesso mxKey) in multiclient
    ''' </summary>
    Public Function LicenzaOK() As Boolean
        mLicenzaMx.FindLicence()
        Try
            mProc.Update()
        Catch
            Return mLicenzaMx.CheckLicense(PuntiApp())
        End Try
        If LicenzaOpzioneOK(LicenzaTipoOpzione.MultiClient) Then ' Se sono autorizzato al multiclient
            Return mLicenzaMx.CheckLicense(PuntiApp() + mProc.UsedPoints)
        Else
            If mProc.UsedPoints > 0 Then
                Return False
            Else
                Return mLicenzaMx.CheckLicense(PuntiApp())
            End If

        End If
    End Function


    Public Enum LicenzaTipoOpzione
        Matematico = 0
        Allarmi = 1
        Report = 2
        MultiClient = 3
    End Enum


    ''' <summary>
    ''' The option is looked up in the licence by its enum value.
    ''' </summary>
    Public Function LicenzaOpzioneOK(ByVal i As LicenzaTipoOpzione) As Boolean
        Return mLicenzaMx(i)
    End Function

    ''' <summary>
    ''' Cartella in cui salvare le impostazioni globali
    ''' </summary>
    Private mCartellaImpostazioniGlobali As String = String.Empty
    Public ReadOnly Property CartellaImpostazioniGlobali As String
        Get
            ' The path is built and its folder created on first access, then cached. It is per
            ' machine, while CartellaImpostazioni is per user.
            If String.IsNullOrEmpty(mCartellaImpostazioniGlobali) Then
                mCartellaImpostazioniGlobali = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Dratefen\" & App.Assembly & "\"
                If Not Directory.Exists(mCartellaImpostazioniGlobali) Then
                    Directory.CreateDirectory(mCartellaImpostazioniGlobali)
                End If
            End If
            Return mCartellaImpostazioniGlobali
        End Get
    End Property

    Private mCartellaImpostazioni As String = String.Empty

    Public ReadOnly Property CartellaImpostazioni As String
        Get
            If String.IsNullOrEmpty(mCartellaImpostazioni) Then
                mCartellaImpostazioni = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Res.CommonRes.ZNET_AppDataFolder
                If Not Directory.Exists(mCartellaImpostazioni) Then
                    Directory.CreateDirectory(mCartellaImpostazioni)
                End If
            End If
            Return mCartellaImpostazioni
        End Get
    End Property

    ''' <summary>
    ''' File names are appended directly, so CartellaImpostazioni must end with a path separator.
    ''' </summary>
    Public ReadOnly Property FileImpostazioni As String
        Get
            Return CartellaImpostazioni & "DR.ini"
        End Get
    End Property

    Public ReadOnly Property FileLingua As String
        Get
            Return CartellaImpostazioni & "DR.Language.ini"
        End Get
    End Property

    Public ReadOnly Property FileImpostazioniZNET As String
        Get
            Return CartellaImpostazioni & Res.CommonRes.ZNETFileName & ".ini"
        End Get
    End Property


    Public ReadOnly Property FileLog As String
        Get
            ' ChangeExtension replaces whatever follows the last dot in the assembly name.
            Return IO.Path.ChangeExtension(CartellaImpostazioni & App.Assembly, "log")
        End Get
    End Property


End Module
End Namespace
