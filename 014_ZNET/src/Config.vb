' Holds the program-wide configuration as a module of shared state: INI section and key names,
' file and folder names, module type codes, and the settings loaded at start-up. Init must run
' first. It reads the settings INI from the per-user application data folder, applies the thread
' culture, and then loads the embedded XML resources into the constant, module and table objects.
' LoadUserModule then merges user module definitions from disk and records the log that later
' error paths use. SalvaImpostazioniGlobali writes the same keys back. The remaining helpers fill
' and clamp WinForms controls and translate between IDs and names in the loaded tables.
#Region "Imports"

Imports System.Collections.Generic
Imports Landador.Configurazione
Imports System.Reflection
Imports System.IO
Imports ZNET.DS
Imports System.Data
Imports System.Threading
Imports System.Globalization
Imports ZNET.TestiNs
Imports System.Windows.Forms
Imports ZNET.Codesys
Imports Landador.Utils

#End Region

Public Module Config

#Region "Constants"

#Region "Costanti generali"
    ''' <summary>
    ''' Declared as a field rather than Const because its value is built at run time from the first
    ''' project extension of AppRes2.
    ''' </summary>
    Public FILE_CONF_TWS As String = "CONFIG" + AppRes2.EXT_PROGETTO(0)
    Public Const FILE_NOTE As String = "Note.txt"
    Public Const sezGenerale As String = "Generale"
    Public Const sezImpostazioni As String = "Impostazioni"
    ''' <summary>
    ''' Section names used for the settings INI. The serial and modem sections are handed to
    ''' ParametriCOMSeriale, which reads and writes its own keys inside them.
    ''' </summary>
    Private Const sezModem As String = "ImpostazioniModem"
    Private Const sezPSSlave As String = "SerialPortSlave"
    Private Const sezPSMaster As String = "SerialPortMaster"
    Private Const sezPSJack As String = "SerialPortJack"
    Private Const sezLic As String = "Lic"

    Public Const chVersione As String = "Versione"
    Public Const chNumeroVariabili As String = "NumeroVariabili"
    Public Const chVariabile As String = "Variabile"
    Public Const chNomeProgetto As String = "NomeProgetto"
    Public Const chAutoreProgetto As String = "AutoreProgetto"
    Public Const chDataCreazione As String = "DataCreazione"
    Public Const chDataUltimaModifica As String = "DataUltimaModifica"
    Private Const chCartellaProgetti As String = "CartellaProgetti"
    Private Const chAttesaInvioComandi As String = "AttesaInvioComandi"
    Public Const chBaseVar As String = "_Variables"
    Public Const chBaseVarBit As String = "_VariablesBit"
    Public Const chNumber As String = "Number"

    ''' <summary>
    ''' These licence and settings key names are ordinary fields rather than constants, but they are
    ''' used exactly like the Const key names above.
    ''' </summary>
    Private chInstallationCode As String = "InstallationCode"
    Private chRegistrationCode As String = "RegistrationCode"
    Private chSoftwareLicence As String = "SoftwareLicence"

#End Region

#Region "Chiavi INI"
    Public Const chScanRate As String = "ScanRate"
    Public Const chIndirizzo As String = "Indirizzo"
    Public Const chTipo As String = "Tipo"
    Public Const chTipo2 As String = "Tipo2"
    Public Const chNomeTipo As String = "NomeTipo"
    Private chIsDebug As String = "IsDebug"
    Private chLanguage As String = "Language"
#End Region

#Region "Installazione"
    Public Const NumSERIAL As Integer = 4
#End Region

#Region "Allarmi"
    Public Const NumGruppiALLARMI As Integer = 8
    Public Const NumALLARMI As Integer = 16
#End Region

#Region "Log"
    Public Const NumVARLOG As Integer = 20
    Public Const NumGruppiLOG As Integer = 4
#End Region

#Region "Traduzione"
    Public Const MAXLEN_DESC As Integer = 50
#End Region

#Region "Stampa"
    Public Const NUM_OPZ_STAMPA As Integer = 10
#End Region

#Region "Cartelle"

    Public Const FILE_LOGDATI As String = "FileLogDati\"
    Public Const FILE_CODESYS As String = "Codesys\"
    Public Const CODESYS_EXPORT_FOLDER As String = "Export"
    Public Const CODESYS_PROJECT_EXT As String = ".pro"

    Public Const ROW As String = "_Row"

    Public Const FILE_TWSINI As String = "TWS.INI"

    Public Const FILE_PLCINI As String = "PLC.INI"
    Public Const FILE_VARSINI As String = "VARS.INI"

    Public Const FILE_PASSINI As String = "PASS.INI"
    Public Const FILE_OPCINI As String = "OPC.INI"
    Public Const FILE_OPCioINI As String = "OPC_IO.INI"
    Public Const FILE_OPTIONS As String = "options"
    Public Const FILE_CHAPSECRETS As String = "chap-secrets"
    Public Const FILE_MAIL As String = "MAIL.CNF"
    Public Const FILE_SCALE As String = "SCALE.CNF"
    Public Const FILE_SCALEOUT As String = "SCALEOUT.CNF"
    Public Const FILE_GETSMS As String = "GETSMS.CNF"
    Public Const FILE_IEC870INI As String = "IEC870.INI"
    Public Const FILE_MODEM_XML As String = "Modem.xml"

#End Region

#End Region

#Region "Enum"

    ''' <summary>
    ''' Values are powers of two, so flags can be combined with Or; for example, 1 Or 4 gives 5,
    ''' which means user authentication plus responses.
    ''' </summary>
    Public Enum FlagLog
        AutenticazioneUtente_1 = 1
        Richieste_2 = 2
        Risposte_4 = 4
    End Enum

#End Region

#Region "Variabili"

    ''' <summary>
    ''' Filled by Init from the embedded Tabelle.xml. The lookup helpers below, such as
    ''' BaudrateToID, read from it.
    ''' </summary>
    Public Tabelle As ZNET.DS.TabelleDS
    ''' <summary>
    ''' Filled by Init from TabelleEN.xml or TabelleIT.xml, depending on the language loaded from
    ''' the INI.
    ''' </summary>
    Public TabLingua As ZNET.DS.TabelleLinguaDS
    Private mCostante As ClsCostanti

    Public ParametriPsSlave As New ParametriCOMSeriale
    Public ParametriPsMaster As New ParametriCOMSeriale

    Public ParametriPsJack As New ParametriCOMSeriale
    Public ParametriPsModem As New ParametriCOMSeriale


    ''' <summary>
    ''' Created when the module is first initialised, using the application's help file path from
    ''' App.GetFileApp.
    ''' </summary>
    Public HTMLHelp As New HTMLHelp(App.GetFileApp(Estensioni.htm_file))

    Private mOperazioniAsincrone As AsyncOp

    Private mImpostazioniModuli As Impostazioni

    Private mImpostazioniModuliUser As ImpostazioniUser

    ''' <summary>
    ''' Starts as an empty array so that NomiModuliUser is never Nothing before LoadUserModule runs.
    ''' </summary>
    Private mNomiModuliUser() As String = {}

    Private mCartellaImpostazioni As String = String.Empty

    Private mCartellaProgetti As String = String.Empty

    Private mInstallationCode As String = String.Empty

    Private mRegistrationCode As String = String.Empty

    Private mSoftwareLicence As Boolean = False

    Private mAttesaInvioComandi As Integer = 0

    Private mIsJack As Boolean = False

    ''' <summary>
    ''' Set only by LoadUserModule. Until then it is Nothing, which is why SalvaImpostazioniGlobali
    ''' checks it before logging.
    ''' </summary>
    Private mLog As Landador.McLog.Log

    Private mIsDebug As Boolean = False

    Private mLanguage As Languages = Languages.Italiano

#End Region

#Region "Classi nidificate"

    ''' <summary>
    ''' Plain value structure grouping a name, a fixed flag, a unit text, and scale start and
    ''' full-scale values, each with its own min and max bound.
    ''' </summary>
    Public Structure IngAnalogici
        Public Nome As String
        Public Fisso As Boolean
        Public UdM As String
        Public InizioScala As Integer
        Public ISmin As Integer
        Public ISmax As Integer
        Public FondoScala As Integer
        Public FSmin As Integer
        Public FSmax As Integer
    End Structure


    Public Enum TipiProgetto
        NONE = -1
        ZNET = 0
        ZNETIO = 1
    End Enum

#Region "TipoModulo"

    ''' <summary>
    ''' Numeric codes are not contiguous. S401s and S401 share the value 37, so converting 37 back
    ''' to a name cannot tell them apart. RTU1 and RTU2 sit above LAST.
    ''' </summary>
    Public Enum TipoModulo
        GENERICO = -3
        USER = -2
        NONE = -1
        ZDIN = 1
        ZDOUT = 2
        ZDAQ = 3
        ZPID = 4
        Z4TC = 6
        Z4AI = 7
        Z10DIN = 10
        Z10DOUT = 13
        Z8AI = 14
        Z3AO = 15
        ZDIO = 16
        Z203 = 19
        Z4RTD2 = 22
        ZSG = 23
        Z8TC = 24
        S311 = 25
        S203T = 26
        S401s = 37
        S401 = 37
        S311D = 38
        ZC24DI = 32
        ZC24DO = 33
        ZC16DI8DO = 34
        S203TA = 41
        ZDAQPID = 66
        Z203_1 = 71
        Z204 = 73
        S203TAD = 79
        Z4DI2AI2DO = 80
        LAST = 81

        RTU1 = 1001
        RTU2 = 1002

    End Enum

#End Region

#End Region

#Region "Property"

    Public ReadOnly Property Costante() As ClsCostanti
        Get
            Return mCostante
        End Get
    End Property

    Public ReadOnly Property NomiModuliUser() As String()
        Get
            Return mNomiModuliUser
        End Get
    End Property

    Public Property OperazioniAsincrone() As AsyncOp
        Get
            Return mOperazioniAsincrone
        End Get
        Set(ByVal value As AsyncOp)
            mOperazioniAsincrone = value
        End Set
    End Property

    Public ReadOnly Property ImpostazioniModuli() As Impostazioni
        Get
            Return mImpostazioniModuli
        End Get
    End Property

    Public ReadOnly Property ImpostazioniModuliUser() As ImpostazioniUser
        Get
            Return mImpostazioniModuliUser
        End Get
    End Property

    ''' <summary>
    ''' Lazily parses the PLC configuration export file the first time it is asked for, then caches
    ''' the result in mCodesysModules. The list returned is the child modules of the first top-level
    ''' module in that file. Later calls reuse the cache, so edits to the file are not seen until
    ''' restart.
    ''' </summary>
    Public ReadOnly Property CodesysModules() As List(Of _MODULE)
        Get
            If mCodesysModules Is Nothing Then
                Dim CodesysFile As String = FileUtils.ReadFromFile(App.Directory & Config.FILE_CODESYS & "\" & "PLC CONFIGURATION.EXP")
                Dim plcConfig As New PLC_CONFIGURATION(CodesysFile)
                mCodesysModules = plcConfig.Modules(0).Modules
            End If
            Return mCodesysModules
        End Get
    End Property

    Public ReadOnly Property CartellaModuli() As String
        Get
            ' The text is appended directly to CartellaImpostazioni with no separator added here.
            Return CartellaImpostazioni & "User Modules"
        End Get
    End Property

    Public ReadOnly Property CartellaImpostazioni() As String
        Get
            ' The folder path is computed and the directory created only on first access, then
            ' cached. Every property that builds on this one therefore guarantees the folder
            ' exists.
            If String.IsNullOrEmpty(mCartellaImpostazioni) Then

                mCartellaImpostazioni = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + Res.CommonRes.ZNET_AppDataFolder
                If Not Directory.Exists(mCartellaImpostazioni) Then
                    Directory.CreateDirectory(mCartellaImpostazioni)
                End If

            End If
            Return mCartellaImpostazioni
        End Get
    End Property

    ''' <summary>
    ''' Utilizzata da easy control
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CartellaProgetti() As String
        Get
            Return mCartellaProgetti
        End Get
        Set(ByVal value As String)
            mCartellaProgetti = value
        End Set
    End Property

    Public Property InstallationCode() As String
        Get
            Return mInstallationCode
        End Get
        Set(ByVal value As String)
            mInstallationCode = value
        End Set
    End Property

    Public Property RegistrationCode() As String
        Get
            Return mRegistrationCode
        End Get
        Set(ByVal value As String)
            mRegistrationCode = value
        End Set
    End Property

    Public Property SoftwareLicence() As Boolean
        Get
            Return mSoftwareLicence
        End Get
        Set(ByVal value As Boolean)
            mSoftwareLicence = value
        End Set
    End Property

    Public ReadOnly Property FileImpostazioni() As String
        Get
            ' Settings INI path: the settings folder plus the resource-supplied file name with an
            ' .ini extension.
            Return CartellaImpostazioni & Res.CommonRes.ZNETFileName & ".ini"
        End Get
    End Property

    Public ReadOnly Property FileLog() As String
        Get
            ' ChangeExtension swaps whatever follows the last dot of the assembly text for "log",
            ' or appends it if there is none.
            Return System.IO.Path.ChangeExtension(CartellaImpostazioni & App.Assembly, "log")
        End Get
    End Property

    Public Property AttesaInvioComandi() As Integer
        Get
            Return mAttesaInvioComandi
        End Get
        Set(ByVal value As Integer)
            mAttesaInvioComandi = value
        End Set
    End Property

    Public Property IsJack() As Boolean
        Get
            Return mIsJack
        End Get
        Set(ByVal value As Boolean)
            mIsJack = value
        End Set
    End Property

    Public ReadOnly Property IsDebug() As Boolean
        Get
            Return mIsDebug
        End Get
    End Property

    Public Property Language() As Languages
        Get
            Return mLanguage
        End Get
        Set(ByVal value As Languages)
            mLanguage = value
        End Set
    End Property

    Public ReadOnly Property Log() As Landador.McLog.Log
        Get
            Return mLog
        End Get
    End Property
#End Region

#Region "Funzioni di utilita'"

    Public Enum Languages
        Italiano = 0
        English = 1
    End Enum

    Private mCodesysModules As List(Of _MODULE)

    ''' <summary>
    ''' Carico gli XML nel database e leggo le Impostazioni generali (Path e flag varii)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Init()
        caricaImpostazioniGlobali()
        setLanguage(Config.Language)
        Dim s As Stream
        ' Resources are looked up by name inside this assembly through getResourceStream. The
        ' Restore calls receive the open stream directly.
        mCostante = ClsCostanti.Restore(getResourceStream("Costanti.xml"))
        mImpostazioniModuli = Impostazioni.Restore(getResourceStream("Moduli.xml"))
        Tabelle = New ZNET.DS.TabelleDS
        s = getResourceStream("Tabelle.xml")
        Tabelle.ReadXml(s)
        s.Close()
        TabLingua = New ZNET.DS.TabelleLinguaDS
        ' Only English and Italian are handled here. The choice follows mLanguage as parsed from
        ' the INI by caricaImpostazioniGlobali.
        Select Case Config.Language
            Case Config.Languages.English
                s = getResourceStream("TabelleEN.xml")
            Case Config.Languages.Italiano
                s = getResourceStream("TabelleIT.xml")
        End Select
        TabLingua.ReadXml(s)
        s.Close()


    End Sub

    ''' <summary>
    ''' Stores the log for later use and ensures the user module folder exists. It then loads every
    ''' *.cnfXML file in it, keeping each module whose NomeTipo has not already been accepted. A
    ''' file that fails to load is logged and skipped without stopping the rest.
    ''' </summary>
    Public Sub LoadUserModule(ByVal log As Landador.McLog.Log)
        mLog = log
        If Not Directory.Exists(CartellaModuli) Then
            Directory.CreateDirectory(CartellaModuli)
        End If
        ' The collection is created before the loop because ConfigurazioneModuleIsPresent scans
        ' it. This makes the first file that defines a given NomeTipo win, and later duplicates
        ' are only logged.
        mImpostazioniModuliUser = New ImpostazioniUser
        Dim files As String() = Directory.GetFiles(CartellaModuli, "*.cnfXML")
        For i As Integer = 0 To files.Length - 1
            Try
                Dim info As ImpostazioniUser = ImpostazioniUser.Restore(files(i))
                For j As Integer = 0 To info.Moduli.Count - 1
                    Dim m As ImpostazioniModulo = CType(info.Moduli(j), ImpostazioniModulo)
                    If ConfigurazioneModuleIsPresent(m.NomeTipo) Then
                        log.WriteError(TestiLoc.Common.UserModulePresentFormat(m.NomeTipo))

                    Else
                        log.WriteInfo(TestiLoc.Common.UserModuleAddFormat(m.NomeTipo))
                        mImpostazioniModuliUser.Moduli.Add(m)
                    End If

                Next
            Catch ex As Exception
                log.WriteError(ex.ToString)
            End Try
        Next
        ' Rebuilds the name array to match the accepted modules. With zero modules the upper bound
        ' is -1, which gives an empty array.
        ReDim mNomiModuliUser(mImpostazioniModuliUser.Moduli.Count - 1)
        For i As Integer = 0 To mImpostazioniModuliUser.Moduli.Count - 1
            Dim m As ImpostazioniModulo = CType(mImpostazioniModuliUser.Moduli(i), ImpostazioniModulo)
            mNomiModuliUser(i) = m.NomeTipo
            For Each var As ZNET.Variabili.Variable In m.Variables
                ' A variable with no fixed description takes its ID as the description. For
                ' example, a variable with ID "T1" and an empty description ends up showing "T1".
                If String.IsNullOrEmpty(var.DescrizioneFissa) Then
                    var.DescrizioneFissa = var.ID
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Linear, case-sensitive comparison on NomeTipo over the user modules only; the built-in
    ''' module settings are not checked. It requires LoadUserModule to have created the collection.
    ''' </summary>
    Public Function ConfigurazioneModuleIsPresent(ByVal nome As String) As Boolean
        For i As Integer = 0 To mImpostazioniModuliUser.Moduli.Count - 1
            If DirectCast(mImpostazioniModuliUser.Moduli(i), ImpostazioniModulo).NomeTipo = nome Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Writes back the same keys that caricaImpostazioniGlobali reads. Any exception is swallowed
    ''' and only reported when a log has been set, so a failed save is silent during Init.
    ''' </summary>
    Public Sub SalvaImpostazioniGlobali()
        Try
            Dim iniWriter As New INI(FileImpostazioni)
            Dim i As Integer
            iniWriter.Sezione = Config.sezImpostazioni
            ' The debug key is written only when debug is on. When it is off, an existing key is
            ' left as it was in the file.
            If Config.mIsDebug Then iniWriter.ScriviChiave(chIsDebug, mIsDebug)
            iniWriter.ScriviChiave(chLanguage, mLanguage.ToString)
            iniWriter.ScriviChiave(chCartellaProgetti, Config.CartellaProgetti)

            ParametriPsSlave.WriteToIni(iniWriter, Config.sezPSSlave)
            ParametriPsMaster.WriteToIni(iniWriter, Config.sezPSMaster)
            ParametriPsJack.WriteToIni(iniWriter, Config.sezPSJack)
            ParametriPsModem.WriteToIni(iniWriter, Config.sezModem)
            ' Written after the modem parameters, in whatever section WriteToIni leaves current.
            ' The reader reads it at the same point in its sequence, so both sides resolve it the
            ' same way as long as this ordering is kept in step.
            iniWriter.ScriviChiave(Config.chAttesaInvioComandi, mAttesaInvioComandi)
            iniWriter.Sezione = Config.sezLic
            iniWriter.ScriviChiave(chInstallationCode, InstallationCode)
            iniWriter.ScriviChiave(chRegistrationCode, RegistrationCode)
            iniWriter.ScriviChiave(chSoftwareLicence, SoftwareLicence)
            iniWriter.SaveFile()
        Catch ex As Exception
            If mLog IsNot Nothing Then
                mLog.WriteException(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads all persisted settings into the module fields, falling back to defaults for missing
    ''' keys. It also makes sure the projects folder exists.
    ''' </summary>
    Private Sub caricaImpostazioniGlobali()
        Dim iniReader As New INI(FileImpostazioni)
        ' The default projects folder sits under the user's personal documents folder, named by
        ' the Res.Testi.ProgettiZNET3 resource.
        Dim cartellaProgettiDefault As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + Res.Testi.ProgettiZNET3
        Dim riscriviIni As Boolean = False
        iniReader.LoadFile()
        iniReader.Sezione = sezImpostazioni
        Config.CartellaProgetti = iniReader.LeggiChiave(chCartellaProgetti, cartellaProgettiDefault)

        mIsDebug = iniReader.LeggiChiave(chIsDebug, False)

        Try
            ' An unrecognised language text makes Enum.Parse throw. The setting then falls back to
            ' Italian and the INI is flagged for rewriting, so the bad value is replaced on disk.
            mLanguage = CType([Enum].Parse(GetType(Languages), iniReader.LeggiChiave(chLanguage, Languages.Italiano.ToString)), Languages)
        Catch ex As Exception
            mLanguage = Languages.Italiano
            riscriviIni = True
        End Try
        ' A stored folder that no longer exists is replaced by the default one. The default is
        ' created if needed, so CartellaProgetti always names an existing directory once this
        ' returns.
        If Config.CartellaProgetti = cartellaProgettiDefault Then
            If Not Directory.Exists(Config.CartellaProgetti) Then
                Directory.CreateDirectory(Config.CartellaProgetti)
            End If
        Else
            If Not Directory.Exists(Config.CartellaProgetti) Then
                Config.CartellaProgetti = cartellaProgettiDefault
                If Not Directory.Exists(Config.CartellaProgetti) Then
                    Directory.CreateDirectory(Config.CartellaProgetti)
                End If
            End If
        End If

        ParametriPsSlave.ReadFromIni(iniReader, sezPSSlave)
        ParametriPsMaster.ReadFromIni(iniReader, sezPSMaster)

        ParametriPsJack.ReadFromIni(iniReader, sezPSJack)
        ParametriPsModem.ReadFromIni(iniReader, sezModem)

        mAttesaInvioComandi = iniReader.LeggiChiave(Config.chAttesaInvioComandi, 0)
        ' These fixed values overwrite whatever ReadFromIni loaded for the jack port. As a result,
        ' the jack section in the INI never changes the parameters used at run time.
        With ParametriPsJack
            .BaudRate = 2400
            .Parity = "N"
            .StopBit = 1
            .Lenght = 8
        End With
        iniReader.Sezione = sezLic
        InstallationCode = iniReader.LeggiChiave(chInstallationCode, String.Empty)
        RegistrationCode = iniReader.LeggiChiave(chRegistrationCode, String.Empty)
        SoftwareLicence = iniReader.LeggiChiave(chSoftwareLicence, False)
        ' The rewrite happens only after every field has been loaded, so the save writes the full,
        ' corrected set of values.
        If riscriviIni Then SalvaImpostazioniGlobali()
    End Sub

    ''' <summary>
    ''' Maps a module type to the name used in the PLC configuration export. Some types are mapped
    ''' only when Versione is 1. It returns Clone of the first entry with that exact name, or
    ''' Nothing when the type is not mapped or no entry matches.
    ''' </summary>
    Public Function GetCodesysModule(ByVal m As ZNET.Moduli.Modulo) As _MODULE
        Dim nomeModulo As String = String.Empty
        Select Case m.Tipo
            Case TipoModulo.ZSG
                nomeModulo = "Dratefen Z-SG"
            Case TipoModulo.ZDAQ
                nomeModulo = "Dratefen Z-DAQ"
            Case TipoModulo.Z3AO
                If m.Versione = 1 Then nomeModulo = "Dratefen Z-3AO"
            Case TipoModulo.ZDOUT
                nomeModulo = "Dratefen Z-D-OUT"
            Case TipoModulo.ZPID
                nomeModulo = "Dratefen Z-PID"
            Case TipoModulo.Z4TC
                If m.Versione = 1 Then nomeModulo = "Dratefen Z-4TC"
            Case TipoModulo.Z4AI
                If m.Versione = 1 Then nomeModulo = "Dratefen Z-4AI"
            Case TipoModulo.ZDIN
                nomeModulo = "Dratefen Z-D-IN"
            Case TipoModulo.Z10DIN
                nomeModulo = "Dratefen Z-10DIN"
            Case TipoModulo.Z10DOUT
                nomeModulo = "Dratefen Z-10DOUT"
            Case TipoModulo.Z8AI
                If m.Versione = 1 Then nomeModulo = "Dratefen Z-8AI"
            Case TipoModulo.ZDIO
                nomeModulo = "Dratefen Z-D-IO"
            Case TipoModulo.Z203
                nomeModulo = "Dratefen Z-203"
            Case TipoModulo.Z203_1
                nomeModulo = "Dratefen Z-203 1"
            Case TipoModulo.Z204
                nomeModulo = "Dratefen Z-204"
            Case TipoModulo.Z4DI2AI2DO
                nomeModulo = "Dratefen Z-4DI-2AI-2DO"
            Case TipoModulo.Z4RTD2
                nomeModulo = "Dratefen Z-4RTD2"
            Case TipoModulo.Z8TC
                nomeModulo = "Dratefen Z-8TC"
            Case TipoModulo.S203TA
                nomeModulo = "Dratefen S203TA Full"
        End Select
        If String.IsNullOrEmpty(nomeModulo) Then
            Return Nothing
        Else
            ' Reading CodesysModules here triggers the one-time file parse if it has not happened
            ' yet.
            For Each modulo As _MODULE In CodesysModules
                If modulo._MODULE_NAME = nomeModulo Then
                    Return modulo.Clone()
                End If
            Next
            Return Nothing
        End If
    End Function
#End Region

#Region "Set controlli utility"

    'Aggiunto allo Znet 2 ma non verificato
    Public Sub SetNumericUpDownValue(ByVal nu As NumericUpDown, ByVal value As Integer)
        ' Clamps into the control's range, because setting Value outside Minimum..Maximum makes
        ' NumericUpDown throw. For example, with a range of 0..100, a value of 150 sets 100 and a
        ' value of -5 sets 0.
        If value < nu.Minimum Then
            nu.Value = nu.Minimum
        ElseIf value > nu.Maximum Then
            nu.Value = nu.Maximum
        Else
            nu.Value = value
        End If
    End Sub

    Public Sub SetNumericUpDownValue(ByVal nu As NumericUpDown, ByVal value As Decimal)
        If value < nu.Minimum Then
            nu.Value = nu.Minimum
        ElseIf value > nu.Maximum Then
            nu.Value = nu.Maximum
        Else
            nu.Value = value
        End If
    End Sub

    Public Sub SetNumericUpDownValue(ByVal nu As NumericUpDown, ByVal value As UInteger)
        If value < nu.Minimum Then
            nu.Value = nu.Minimum
        ElseIf value > nu.Maximum Then
            nu.Value = nu.Maximum
        Else
            nu.Value = value
        End If
    End Sub

    Public Sub SetNumericUpDownValue(ByVal nu As NumericUpDown, ByVal value As Single)
        If value < nu.Minimum Then
            nu.Value = nu.Minimum
        ElseIf value > nu.Maximum Then
            nu.Value = nu.Maximum
        Else
            nu.Value = value
        End If
    End Sub

    ''' <summary>
    ''' Adds the second column of each row as plain items. The ID column is not kept, so the
    ''' selection has to be mapped back by text or position.
    ''' </summary>
    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal dt As DataTable)
        For i As Integer = 0 To dt.Rows.Count - 1
            cmb.Items.Add(dt.Rows(i)(1))
        Next
    End Sub

    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal s() As Integer)
        For i As Integer = 0 To s.Length - 1
            cmb.Items.Add(s(i).ToString)
        Next
    End Sub

    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal s() As String)
        For i As Integer = 0 To s.Length - 1
            cmb.Items.Add(s(i))
        Next
    End Sub

    ''' <summary>
    ''' Column 0 supplies the value and column 1 the displayed text, the same layout that
    ''' GetNomeFromID and GetIDFromNome assume. The members are set before DataSource so the binding
    ''' picks them up.
    ''' </summary>
    Public Sub SetDataSourceCombo(ByVal cb As System.Windows.Forms.ComboBox, ByVal dt As DataTable)
        cb.ValueMember = dt.Columns(0).ToString
        cb.DisplayMember = dt.Columns(1).ToString
        cb.DataSource = dt
    End Sub

    ''' <summary>
    ''' Looks the baud rate up by its text in the name column. For example, 9600 searches for "9600"
    ''' and returns that row's ID, or -1 if the table has no such entry.
    ''' </summary>
    Public Function BaudrateToID(ByVal b As Integer) As Integer
        Return GetIDFromNome(Tabelle.Baudrate, b.ToString)
    End Function

    ''' <summary>
    ''' Inverse of BaudrateToID. The name found must parse as an integer.
    ''' </summary>
    Public Function IDToBaudrate(ByVal id As Integer) As Integer
        Return Integer.Parse(GetNomeFromID(Tabelle.Baudrate, id))
    End Function

#End Region

#Region "funzioni cercaID"

    Public Function GetNomeFromID(ByVal dt As DataTable, ByVal ID As Integer) As String
        ' Builds a DataTable filter on the first column, for example "ID=3", and returns column 1
        ' of the first matching row. It returns an empty string when nothing matches.
        Dim dr() As DataRow = dt.Select(dt.Columns(0).ColumnName & "=" & ID)
        If dr.Length = 0 Then
            Return ""
        Else
            Return dr(0)(1).ToString
        End If
    End Function

    Public Function GetIDFromNome(ByVal dt As DataTable, ByVal Nome As String) As Integer
        ' Single quotes are doubled so the name is a valid filter literal. For example, O'K
        ' becomes the filter text 'O''K'. Column 0 of the first match is parsed as the ID, and -1
        ' is returned when nothing matches.
        Dim dr() As DataRow = dt.Select(dt.Columns(1).ColumnName & "='" & Replace(Nome, "'", "''") & "'")
        If dr.Length = 0 Then
            Return -1
        Else
            Return Integer.Parse(dr(0)(0).ToString)
        End If
    End Function

#End Region

    ''' <summary>
    ''' Sets a specific culture for formatting and a neutral one for UI resources. Any value other
    ''' than English falls back to Italian.
    ''' </summary>
    Private Sub setLanguage(ByVal l As Languages)
        Dim s, t As String
        Select Case l
            Case Languages.English
                s = "en-GB"
                t = "en"
            Case Else
                s = "it-IT"
                t = "it"
        End Select
        Thread.CurrentThread.CurrentCulture = New CultureInfo(s)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(t)
    End Sub

    ''' <summary>
    ''' Manifest resource names are the root namespace of this module followed by a dot and the file
    ''' name. GetManifestResourceStream returns Nothing when no resource has that name.
    ''' </summary>
    Private Function getResourceStream(ByVal nome As String) As System.IO.Stream
        Dim ass As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim time As String = GetType(Config).Namespace
        Return ass.GetManifestResourceStream(time & "." & nome)

    End Function

    ''' <summary>
    ''' Turns the neutral UI culture name into a specific culture. Any name not listed, including
    ''' "it" as set by setLanguage, gives it-IT, while "en" gives en-GB.
    ''' </summary>
    Public Function GetCultureInfo() As CultureInfo
        Select Case Thread.CurrentThread.CurrentUICulture.Name
            Case "en"
                Return New CultureInfo("en-GB")
            Case "fr"
                Return New CultureInfo("fr-FR")
            Case "de"
                Return New CultureInfo("de-DE")
            Case "es"
                Return New CultureInfo("es-ES")
            Case Else
                Return New CultureInfo("it-IT")
        End Select
    End Function
End Module
