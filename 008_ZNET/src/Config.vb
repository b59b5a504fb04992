' Holds the program-wide settings and lookup data as module state that the rest of the program
' reads through properties. Init must run first. It loads the settings file, sets the thread
' cultures and then reads the embedded XML resources: constants, module catalogue, shared tables
' and the table set for the chosen language. LoadUserModule adds the user module definitions from
' the settings folder. SalvaImpostazioniGlobali and SalvaIndirizziIP write the state back to the
' same INI file. The baud-rate and table helpers translate between row IDs and names in the loaded
' DataTables, so they need Init to have filled mTabelle.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Landador.Configurazione
Imports Landador.Utility
Imports Landador.McLog
Imports Landador.Win32
Imports Landador.Extensions
Imports ZNET.Variabili
Imports ZNET.DS
Imports ZNET.TestiNs
Imports ZNET.Moduli
Imports Dratefen.Testi
Imports Renci
Imports System.Collections.Generic

Partial Public Module Config

    ''' <summary>
    ''' The values are distinct bits, so they can be combined with Or. For example, 1 Or 4 = 5
    ''' selects user authentication and responses together.
    ''' </summary>
    Public Enum FlagLog As Integer
        AutenticazioneUtente_1 = 1
        Richieste_2 = 2
        Risposte_4 = 4
    End Enum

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

    Public Enum TipoModulo As Integer
        S6001 = -100
        MiniRTU = -101
        TWS11 = -102
        Z_PASS2S_IO = -103
        TWS4_IO = -104
        R_PASS_S = -105
        Z_TWS4_RT = -106
        Z_PASS2S_RT = -107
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
        ZC24DI = 32
        ZC24DO = 33
        ZC16DI8DO = 34
        S401s = 37
        ZDAQPID = 66
        Z203_1 = 71
        Z204 = 73
        S203TAD = 79
        Z4DI2AI2DO = 80
        Z8NTC = 115
        T201DCHxxxM = 116
        Z5DI2DO = 126
        ZSG2 = 129
        Z4DI2AI2DO_1 = 135
        T201DCHxxxMU = 138
        Z4RTD2SI = 164
        LAST = 165

        ' Names other screens use for the values above.
        ZSemGeneric = GENERICO
        ''' <summary>
        ''' Aliases share the value of their target, so a Select Case on either name matches both.
        ''' GENERICO, ModuloGenerico, TipoGenerico and ZSemGeneric are all -3.
        ''' </summary>
        ModuloGenerico = GENERICO
        TipoGenerico = GENERICO
        TipoGenericoUtente = USER
        NonValido = NONE
        T201S6001 = S6001

        ' Names AsyncOp.AggiornaDatiModulo reads the live registers under: each stands for the
        ' catalogue module whose registers its reads cover. A _V1 kind is the same code one version
        ' up (Versione * 255 + Tipo). The kinds that read nothing have no catalogue entry and follow LAST.
        CLM_MINI_A = ZDAQPID
        Z_TWS1 = ZC16DI8DO
        Z_TWS1_485 = ZC24DO
        Z_TWS1_WIFI = ZC24DI
        Z_TWCAN = S401s
        Z_PASS8WIFI_IO = ZDIO
        Z_TWS1_WIFI_H = ZDIN
        ''' <summary>
        ''' 255 + ZDIN gives 256, one version step above ZDIN (1).
        ''' </summary>
        Z_TWS1_WIFI_IO_H = 255 + ZDIN
        CLM_M_CAR_P = Z10DIN
        Z_PASS_X = ZDOUT
        Z_PASS_X_WIFI_H = Z10DOUT
        Z_PASS_X_WIFI_IO_H = Z8AI
        TWS1_WIFI_IO_HS = ZDAQ
        uMG1500x = Z3AO
        T201_SERIES = Z4AI
        Z_PASS8S = Z4TC
        TWS4_RTU_T201 = ZPID
        PLC_VPA = Z4RTD2
        PLC_VPA_GMO = Z4RTD2SI
        Inverter = Z8TC
        Melcal = Z203
        TWS1_WIFI_IO_HSI = Z204
        TWS4IO_WIFI_DIgraySonda = Z4DI2AI2DO
        TWS4IO_WIFI_1T = 189
        ''' <summary>
        ''' 255 + Z4DI2AI2DO_1 gives 390.
        ''' </summary>
        MilleGB = 255 + Z4DI2AI2DO_1
        Modbus_ID16_WiFi = Z5DI2DO
        miniDPX234 = Z203_1
        miniPLC = ZSG
        MiniPLC_V2 = ZSG2
        miniPLC_WIFI_HS = T201DCHxxxM
        uMG2000_Arg = T201DCHxxxMU
        Inverter_TPG = S203TAD
        PASSX_TWS4 = Z8NTC
        Z8NTBF_3x0_10V = 199
        Z8NTBF_3x20ma = 200
        Z8NTBF_3x4_20ma = 201
        keyPLC_User = 202
        CLM_M_CAR_P_V1 = 255 + CLM_M_CAR_P
        Z_PASS_X_WIFI_IO_H_V1 = 255 + Z_PASS_X_WIFI_IO_H
        uMG1500x_V1 = 255 + uMG1500x
        T201_SERIES_V1 = 255 + T201_SERIES
        Z_PASS8S_V1 = 255 + Z_PASS8S
    End Enum

    ''' <summary>
    ''' True for the eight kinds valued -100 to -107, and also for T201S6001, which equals S6001.
    ''' All catalogue kinds and GENERICO, USER and NONE give False.
    ''' </summary>
    Public Function IsRTU(tipo As TipoModulo) As Boolean
        Select Case tipo
            Case TipoModulo.Z_PASS2S_RT, TipoModulo.R_PASS_S, TipoModulo.MiniRTU, TipoModulo.Z_TWS4_RT, TipoModulo.TWS4_IO, TipoModulo.TWS11, TipoModulo.Z_PASS2S_IO, TipoModulo.S6001
                Return True
            Case Else
                Return False
        End Select
    End Function

    Public ReadOnly Property Tabelle() As TabelleDS
        Get
            Return mTabelle
        End Get
    End Property

    Public ReadOnly Property TabLingua() As TabelleLinguaDS
        Get
            Return mTabLingua
        End Get
    End Property

    Public ReadOnly Property HTMLHelp() As Landador.Configurazione.HTMLHelp
        Get
            Return mHTMLHelp
        End Get
    End Property

    Public ReadOnly Property ParametriPsSlave() As ParametriCOMSeriale
        Get
            Return mParametriPsSlave
        End Get
    End Property

    Public ReadOnly Property ParametriPsMaster() As ParametriCOMSeriale
        Get
            Return mParametriPsMaster
        End Get
    End Property

    ''' <summary>Serial settings used when the modules are reached through a modem (ComSer.ConnettiModem).</summary>
    Public ReadOnly Property ParametriPsModem() As ParametriCOMSeriale
        Get
            Return mParametriPsModem
        End Get
    End Property

    Public ReadOnly Property ParametriPsJack() As ParametriCOMSeriale
        Get
            Return mParametriPsJack
        End Get
    End Property

    Public ReadOnly Property ParametriTcp() As ParametriTCP
        Get
            Return mParametriTcp
        End Get
    End Property

    Public ReadOnly Property IndirizziIP() As List(Of String)
        Get
            Return mIndirizziIP
        End Get
    End Property

    Public Property IsJack() As Boolean
        Get
            Return mIsJack
        End Get
        Set(ByVal Value As Boolean)
            mIsJack = Value
        End Set
    End Property

    Public ReadOnly Property IsDebug() As Boolean
        Get
            Return mIsDebug
        End Get
    End Property

    Public ReadOnly Property Tws5Enabled() As Boolean
        Get
            Return mTws5Enabled
        End Get
    End Property

    Public Property CheckUpdate() As Boolean
        Get
            Return mCheckUpdate
        End Get
        Set(ByVal Value As Boolean)
            mCheckUpdate = Value
        End Set
    End Property

    ''' <summary>
    ''' True when the program checks the software licence instead of the dongle. Saved in the
    ''' settings file with the other options.
    ''' </summary>
    Public Property SoftwareLicence() As Boolean
        Get
            Return mSoftwareLicence
        End Get
        Set(ByVal value As Boolean)
            mSoftwareLicence = value
        End Set
    End Property

    Public Property Autoscroll() As Boolean
        Get
            Return mAutoscroll
        End Get
        Set(ByVal Value As Boolean)
            mAutoscroll = Value
        End Set
    End Property

    Public Property Language() As Languages
        Get
            Return mLanguage
        End Get
        Set(ByVal Value As Languages)
            mLanguage = Value
        End Set
    End Property

    Public ReadOnly Property Log() As Landador.McLog.Log
        Get
            Return mLog
        End Get
    End Property

    Public Property IsModbusTCP() As Boolean
        Get
            Return mIsModbusTCP
        End Get
        Set(ByVal Value As Boolean)
            mIsModbusTCP = Value
        End Set
    End Property

    ''' <summary>
    ''' Tests only that a path string is set. No file check is made here, so a stale path from the
    ''' INI file still reads as installed.
    ''' </summary>
    Public ReadOnly Property IsStratonInstalled() As Boolean
        Get
            Return mPathStraton.IsNotEmptyOrWhiteSpace
        End Get
    End Property

    ''' <summary>
    ''' The DA and UA paths are blanked during loading when their executables are missing. That
    ''' makes these two properties follow the files as they were at load time.
    ''' </summary>
    Public ReadOnly Property IsOpcDaServerInstalled() As Boolean
        Get
            Return mPathOpcDaServer.IsNotEmptyOrWhiteSpace
        End Get
    End Property

    Public ReadOnly Property IsOpcUaServerInstalled() As Boolean
        Get
            Return mPathOpcUaServer.IsNotEmptyOrWhiteSpace
        End Get
    End Property

    ''' <summary>
    ''' Set from outside. This module never creates the AsyncOp itself.
    ''' </summary>
    Public Property OperazioniAsincrone() As AsyncOp
        Get
            Return mOperazioniAsincrone
        End Get
        Set(ByVal Value As AsyncOp)
            mOperazioniAsincrone = Value
        End Set
    End Property

    Public Property AttesaInvioComandi() As Integer
        Get
            Return mAttesaInvioComandi
        End Get
        Set(ByVal Value As Integer)
            mAttesaInvioComandi = Value
        End Set
    End Property

    'Pattern per i nomi variabile
    Public Const VARIABLE_NAME_PATTERN As String = "^([a-zA-Z_]\w{0,63})$" 'nessuna separazione iniziale -> stringhe alfanumeriche [a-z][A-Z][0-9][_] solo _ a inizio carattere

    ''' <summary>
    ''' Accepts major version 11 and above: "1[1-9]" covers 11 to 19, "[2-9]\d" covers 20 to 99, and
    ''' "[1-9]\d{2,}" covers 100 and up. For example, version 12.3 matches but 10.5 does not.
    ''' </summary>
    Public Const STRATON_11_PLUS_PATTERN As String = "STRATON (1[1-9]|[2-9]\d|[1-9]\d{2,})\.[A-Z0-9.]+"
    Public Const STRATON_UTF8_OPTION As String = "PRJTOUTF8"
    Public Const FILE_LINUX_VER As String = "fwver.txt"
    Public Const DOWNLOAD_CONFIG_FOLDER As String = "__config__"
    Public Const FOLDER_VPN As String = "vpn"

    Public Const PlcName As String = "TWS" 'Questa costante indica solo il contenitore delle soluzioni e l'host di Codesys. Non viene usata per gestire i file
    Public Const sezGenerale As String = "Generale"
    Public Const sezImpostazioni As String = "Impostazioni"
    Private Const sezModem As String = "ImpostazioniModem"
    Private Const sezPSSlave As String = "SerialPortSlave"
    Private Const sezPSMaster As String = "SerialPortMaster"
    Private Const sezPSJack As String = "SerialPortJack"
    Public Const sezTCPSlave As String = "TCPSlave"
    Public Const sezIndirizziIP As String = "IndirizziIP"
    Public Const chVersione As String = "Versione"
    Public Const chNumeroVariabili As String = "NumeroVariabili"
    Public Const chVariabile As String = "Variabile"
    Public Const chNomeProgetto As String = "NomeProgetto"
    Public Const chAutoreProgetto As String = "AutoreProgetto"
    Public Const chDataCreazione As String = "DataCreazione"
    Public Const chDataUltimaModifica As String = "DataUltimaModifica"
    Private Const chCartellaProgetti As String = "CartellaProgetti"
    Private Const chPathCodesys As String = "PathCodesys"
    Private Const chPathWebFactory As String = "PathWebFactory"
    Private Const chPathStraton As String = "PathStraton"
    Private Const chOpcServerToStart As String = "OpcServerToStart"
    Private Const chDrToStart As String = "DrToStart"
    Private Const chAttesaInvioComandi As String = "AttesaInvioComandi"

    Public Const chBaseVar As String = "_Variables"
    Public Const chBaseVarBit As String = "_VariablesBit"
    Public Const chNumber As String = "Number"
    Public Const chScanRate As String = "ScanRate"
    Public Const chScanRateOnError As String = "ScanRateOnError"
    Public Const chIndirizzo As String = "Indirizzo"
    Public Const chTipo As String = "Tipo"
    Public Const chTipo2 As String = "Tipo2"
    Public Const chNomeTipo As String = "NomeTipo"
    Public Const MAX_TIMEOUT As Integer = 60000
    Public Const MAX_SERIALS As Integer = 4
    Public Const NumForwardingRules As Integer = 5
    Public Const MAXLEN_DESC As Integer = 50
    Public Const SEGNAPOSTO_ZNET As String = "_ZNET_"
    ''' <summary>
    ''' A field rather than a constant because its extension is read at run time from the first
    ''' entry of AppRes2.EXT_PROGETTO.
    ''' </summary>
    Public FILE_CONF_TWS As String = "CONFIG" & AppRes2.EXT_PROGETTO(0)
    Public FILE_CONFIGZIP As String = "CONFIG.zip"


    Public TEMP_INI_FILE As String = "tmpfile.ini"

    Public Const FILE_NOTE As String = "Note.txt"
    Public Const NUM_OPZ_STAMPA As Integer = 10

    Public Const ROW As String = "_Row"

    Public Const FILE_OPCioINI As String = "OPC_IO.INI"
    Public Const FILE_MBCONF As String = "mb.conf"
    Public Const FILE_MODEM_XML As String = "Modem.xml"

    Public Const USER_MODULE_EXT As String = ".cnfXML"

    ''' <summary>
    ''' Caps both the number of "0".."19" keys read from the IndirizziIP section and the number
    ''' written back.
    ''' </summary>
    Public Const MAX_IP_ADDRESS_NUM As Integer = 20

    Private mCostante As ClsCostanti

    Private mTabelle As TabelleDS
    Private mTabLingua As TabelleLinguaDS
    ''' <summary>
    ''' These parameter objects exist from module start and are filled in place by ReadFromIni.
    ''' References taken before Init see the loaded values afterwards.
    ''' </summary>
    Private mParametriPsSlave As New ParametriCOMSeriale
    Private mParametriPsMaster As New ParametriCOMSeriale
    Private mParametriPsJack As New ParametriCOMSeriale
    Private mParametriPsModem As New ParametriCOMSeriale
    Private mParametriTcp As New ParametriTCP
    ''' <summary>
    ''' Built when the module is first touched, before Init, from the help file path App.GetFileApp
    ''' returns.
    ''' </summary>
    Private mHTMLHelp As New Landador.Configurazione.HTMLHelp(App.GetFileApp(Estensioni.HtmlHelp))
    Private mOperazioniAsincrone As AsyncOp

    Private mImpostazioniModuli As Impostazioni
    Private mImpostazioniModuliUser As New ImpostazioniUser
    Private mNomiModuliUser As New List(Of String)
    Private mCartellaImpostazioni As String = String.Empty
    Private mCartellaProgetti As String = String.Empty
    Private mAttesaInvioComandi As Integer = 0
    Private mIsModbusTCP As Boolean = False
    Private mIsJack As Boolean = False

    ''' <summary>
    ''' Kind of project. ZNET and ZNETIO are the two kinds this version creates and saves; the
    ''' other names are the kinds the project wizards and the main form tell apart, after them.
    ''' WizTWS5 is the main form's name of the I/O project, whose modules its TWS5 wizard sets up.
    ''' </summary>
    Public Enum TipiProgetto As Integer
        ZNET
        ZNETIO
        ProgettoZnet = ZNET
        TWS
        TWS5
        WizTWS5 = ZNETIO
        PLC
        CPU
        RTU
        uRTU
        Full
        Remote
        NonWizard
        ioZIMO
        BaseIO
        ControlUnit
        AUTONOMO
        MULTI_TARGET
        FWSPLC
        IECModMast
        Isagraf
        Zenon
        ZNETSlave
        VECCHIO
        TALTALIN
    End Enum

    Private mLog As Landador.McLog.Log
    Private mIsDebug As Boolean = False
    Private mTws5Enabled As Boolean = False
    Private mLanguage As Languages = Languages.Italiano

    Private mCheckUpdate As Boolean = True
    Private mAutoscroll As Boolean
    Private chIsDebug As String = "IsDebug"
    Private chTws5Enabled As String = "Tws5Enabled"
    Private chLanguage As String = "Language"
    Public chIsModbusTCP As String = "IsModbusTCP"
    Private chCheckUpdate As String = "CheckUpdate"
    Private mSoftwareLicence As Boolean = False
    Private chSoftwareLicence As String = "SoftwareLicence"
    Private chAutoscroll As String = "Autoscroll"

    Public Enum Languages
        Italiano
        English
    End Enum

    Public Enum OpcServerType
        None = -1
        DA = 0 'DA = Data Access
        UA = 1 'UA = Unified Architecture
    End Enum

    ''' <summary>
    ''' Quale DataRecorder avvia la Console (DR.exe, DR_OPC.exe o DR_OPCUA.exe).
    ''' </summary>
    Public Enum DrType
        Standard = 0
        OPC = 1
        OPCUA = 2
    End Enum

  
    Private mCodesysModules As List(Of Codesys._MODULE)
    Private mIndirizziIP As New List(Of String)
    Private mPathCodesys As String = String.Empty
    Private mPathWebFactory As String = String.Empty ' Path di Web Factory o TrendViewer - TrendViewer sara' presto obsoleto
    Private mPathStraton As String = String.Empty
    Private mPathOpcDaServer As String = String.Empty ' Path dell'OPC Server DA
    Private mPathOpcUaServer As String = String.Empty ' Path dell'OPC Server UA
    Private mOpcServerToStart As OpcServerType = OpcServerType.None ' Server da avviare (DA, UA)
    Private mDrToStart As DrType = DrType.Standard ' DataRecorder da avviare dalla Console

#Region " Init "
    ''' <summary>
    ''' The order matters. Language is read from the INI file before setLanguage fixes the thread
    ''' cultures, and only then is the matching language table chosen. A log passed here replaces
    ''' mLog, while Nothing keeps any earlier one. GetManifestResourceStream gives Nothing for a
    ''' missing resource, so a renamed XML file makes ReadXml fail here.
    ''' </summary>
    Public Sub Init(Optional ByVal actualLanguage As Boolean = False, Optional log As Landador.McLog.Log = Nothing)
        If log IsNot Nothing Then
            mLog = log
        End If

        caricaImpostazioniGlobali(actualLanguage)
        setLanguage(Language)
        mCostante = ClsCostanti.Restore(getResourceStream("Costanti.xml"))
        mImpostazioniModuli = Impostazioni.Restore(getResourceStream("Moduli.xml"))
        mTabelle = New TabelleDS
        Dim stm As Stream = getResourceStream("Tabelle.xml")
        Tabelle.ReadXml(stm)
        stm.Close()
        mTabLingua = New TabelleLinguaDS
        Select Case Language
            Case Languages.Italiano
                stm = getResourceStream("TabelleIT.xml")
            Case Languages.English
                stm = getResourceStream("TabelleEN.xml")
        End Select
        TabLingua.ReadXml(stm)
        stm.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the user module list from every *.cnfXML file in CartellaModuli, creating the
    ''' folder when absent. Modules are matched by NomeTipo. The first one kept wins, and later
    ''' ones, even from the same file, are logged and skipped. Directory.GetFiles does not guarantee
    ''' an order, so which of two duplicate files wins is not fixed. A file that throws is logged
    ''' and skipped, but modules already added from it stay.
    ''' </summary>
    Public Sub LoadUserModule(log As Landador.McLog.Log)
        mLog = log
        If Not Directory.Exists(CartellaModuli) Then Directory.CreateDirectory(CartellaModuli)
        mImpostazioniModuliUser.Moduli.Clear()

        Dim i As Integer
        For Each fileName As String In Directory.GetFiles(CartellaModuli, "*" & Config.USER_MODULE_EXT)
            Try
                Dim impostazioniModuliUserAux As ImpostazioniUser = ImpostazioniUser.Restore(fileName)
                For k As Integer = 0 To impostazioniModuliUserAux.Moduli.Count - 1
                    If mImpostazioniModuliUser.IsPresent(impostazioniModuliUserAux.Moduli.Item(k).NomeTipo) Then
                        log.WriteError(StringExtensions.FormatWith(TestiLoc.Common.UserModulePresent, impostazioniModuliUserAux.Moduli.Item(k).NomeTipo))
                        Continue For
                    End If
                    mImpostazioniModuliUser.Moduli.Add(impostazioniModuliUserAux.Moduli.Item(k))
                Next k
            Catch ex As Exception
                log.WriteError(ex.ToString)
            End Try
        Next
        ' The name list is rebuilt in the same order as Moduli, so index i in NomiModuliUser
        ' matches Moduli.Item(i).
        mNomiModuliUser.Clear()
        For i = 0 To mImpostazioniModuliUser.Moduli.Count - 1
            Dim modulo As ImpostazioniModulo = mImpostazioniModuliUser.Moduli.Item(i)
            mNomiModuliUser.Add(modulo.NomeTipo)
            For Each Var As Variable In modulo.Variables
                ' A variable with no fixed description falls back to its ID, so later code always
                ' finds text there.
                If String.IsNullOrEmpty(Var.DescrizioneFissa) Then
                    Var.DescrizioneFissa = Var.ID
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Loads the existing file first, so sections and keys not written here, such as IndirizziIP,
    ''' survive the save. The OPC server and DataRecorder choices are stored as integers, and the
    ''' language as its enum name. Any failure is logged when a log exists and is otherwise dropped
    ''' silently.
    ''' </summary>
    Public Sub SalvaImpostazioniGlobali()
        Try
            Dim inifile As New INI(FileImpostazioni)
            inifile.LoadFile()
            inifile.Sezione = sezImpostazioni
            If mIsDebug Then
                inifile.ScriviChiave(chIsDebug, mIsDebug)
            End If
            If mTws5Enabled Then inifile.ScriviChiave(chTws5Enabled, mTws5Enabled)
            inifile.ScriviChiave(chLanguage, mLanguage.ToString)
            inifile.ScriviChiave(chIsModbusTCP, mIsModbusTCP)
            inifile.ScriviChiave(chCheckUpdate, mCheckUpdate)
            inifile.ScriviChiave(chSoftwareLicence, mSoftwareLicence)
            ' Without a log (Init called without one, as the Console does) the last value stays.
            If mLog IsNot Nothing Then mAutoscroll = mLog.Autoscroll
            inifile.ScriviChiave(chAutoscroll, mAutoscroll)
            inifile.ScriviChiave(chCartellaProgetti, mCartellaProgetti)
            inifile.ScriviChiave(chPathCodesys, mPathCodesys)
            inifile.ScriviChiave(chPathWebFactory, mPathWebFactory)
            inifile.ScriviChiave(chPathStraton, mPathStraton)
            inifile.ScriviChiave(chOpcServerToStart, CInt(mOpcServerToStart))
            inifile.ScriviChiave(chDrToStart, CInt(mDrToStart))
            scriviProgrammi(inifile)
            mParametriPsSlave.WriteToIni(inifile, sezPSSlave)
            mParametriPsMaster.WriteToIni(inifile, sezPSMaster)
            mParametriPsJack.WriteToIni(inifile, sezPSJack)
            mParametriPsModem.WriteToIni(inifile, sezModem)
            mParametriTcp.WriteToIni(inifile, sezTCPSlave)
            inifile.ScriviChiave(chAttesaInvioComandi, mAttesaInvioComandi)
            inifile.SaveFile()
        Catch ex As Exception
            If mLog IsNot Nothing Then mLog.WriteException(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every global setting and fills the gaps from alternative keys, registry entries and
    ''' defaults. dirty records that a value was derived rather than read, and the file is then
    ''' rewritten at the end. It runs before setLanguage, so only the actualLanguage flag decides
    ''' whether the UI culture overrides the stored language.
    ''' </summary>
    Private Sub caricaImpostazioniGlobali(Optional actualLanguage As Boolean = False)
        Dim FileIni As New INI(FileImpostazioni)
        Dim i As Integer
        Dim nomeModulo As String
        Dim dirty As Boolean = False
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim Wow6432Node As String = String.Empty
        Dim defaultPath As String
        ' A 64-bit process (IntPtr.Size = 8) adds Wow6432Node to the registry paths that use it,
        ' so it looks in the 32-bit registry view.
        If IntPtr.Size = 8 Then
            Wow6432Node = "Wow6432Node\"
        End If
        defaultPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & IO.Path.DirectorySeparatorChar & Dratefen.Testi.TestiCommon.ProgettiZNET

        FileIni.LoadFile()
        FileIni.Sezione = sezImpostazioni

        mCartellaProgetti = FileIni.LeggiChiave(chCartellaProgetti, defaultPath)

        mPathCodesys = FileIni.LeggiChiave(chPathCodesys, String.Empty)
        If mPathCodesys.IsEmptyOrWhiteSpace Then mPathCodesys = FileIni.LeggiChiave("PathProgramma2", String.Empty)

        ' Tenta il path/versione automatica, ignora qualsiasi valore passato
        ' in quanto TWS seleziona solo la versione di codesys.exe installato
        If mPathCodesys.IsEmptyOrWhiteSpace Then
            ' When the key is missing, regKey is Nothing and the call below throws. The Catch then
            ' leaves the path empty and dirty unset.
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & Wow6432Node & "Microsoft\Windows\CurrentVersion\App Paths\CodeSys.Exe")
            Try
                mPathCodesys = regKey.GetValue("Path").ToString & "\CoDeSys.exe"
                dirty = True
            Catch ex As Exception
                'Non è installato TWS
            End Try
        End If

        mPathWebFactory = FileIni.LeggiChiave(chPathWebFactory, String.Empty)
        If mPathWebFactory.IsEmptyOrWhiteSpace Then mPathWebFactory = FileIni.LeggiChiave("PathProgramma3", String.Empty)

        ' A blank path, or one ending with the other viewer's executable name, is replaced by the
        ' fixed default path.
        If mPathWebFactory.IsEmptyOrWhiteSpace OrElse mPathWebFactory.EndsWith("TrendViewer.exe") Then
            mPathWebFactory = "C:\Program Files\Dratefen\Web Factory\webfactory.exe"
        End If

        ' Cerca il nuovo OpcDaServer
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & Wow6432Node & "Dratefen\OpcDaServer")
        If regKey Is Nothing Then
            mPathOpcDaServer = String.Empty
        Else
            Try
                ' The path is kept only when the executable actually exists under InstallPath.
                ' Otherwise it is blanked, which makes IsOpcDaServerInstalled False.
                mPathOpcDaServer = regKey.GetValue("InstallPath", String.Empty).ToString & "\OpcDaServer.exe"
                If Not File.Exists(mPathOpcDaServer) Then
                    ' Precauzioni, Se non c'è il file dichiaro l'OpcDaServer non installato
                    mPathOpcDaServer = String.Empty
                End If
            Catch ex As Exception
                mPathOpcDaServer = String.Empty 'Se non fallisce mai
            End Try
        End If

        ' Cerca il nuovo OpcUaServer
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Dratefen\OpcUaServer")
        If regKey Is Nothing Then
            mPathOpcUaServer = String.Empty
        Else
            Try
                mPathOpcUaServer = regKey.GetValue("InstallPath", String.Empty).ToString & "\OpcUaServer.exe"
                If Not File.Exists(mPathOpcUaServer) Then
                    ' Precauzioni, Se non c'è il file dichiaro l'OpcUaServer non installato
                    mPathOpcUaServer = String.Empty
                End If
            Catch ex As Exception
                mPathOpcUaServer = String.Empty 'Se non fallisce mai
            End Try
        End If

        mPathStraton = FileIni.LeggiChiave(chPathStraton, String.Empty)
        If mPathStraton.IsEmptyOrWhiteSpace Then mPathStraton = FileIni.LeggiChiave("PathProgramma4", String.Empty)

        ' Ultimo tentativo prendendo un path di installazione di default
        If mPathStraton.IsEmptyOrWhiteSpace Then
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & Wow6432Node & "Copalp\STRATON")
            If regKey Is Nothing Then
                mPathStraton = String.Empty
            Else
                Try
                    mPathStraton = regKey.GetValue("K5InstallPath", String.Empty).ToString
                Catch ex As Exception
                    mPathStraton = String.Empty 'Se non fallisce mai
                End Try
            End If
            If mPathStraton.IsEmptyOrWhiteSpace Then
                regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & Wow6432Node & "COPA-Data France\STRATON")
                If regKey Is Nothing Then
                    mPathStraton = String.Empty
                Else
                    Try
                        mPathStraton = regKey.GetValue("K5InstallPath", String.Empty).ToString
                    Catch ex As Exception
                        mPathStraton = String.Empty 'Se non fallisce mai
                    End Try
                End If
            End If
            dirty = True
        End If

        Try
            mOpcServerToStart = CType(FileIni.LeggiChiave(chOpcServerToStart, -1), OpcServerType)
        Catch ex As Exception
            mOpcServerToStart = OpcServerType.None
        End Try


        ' Forces the chosen server onto one that is installed. For example, a stored -1 with only
        ' the UA server present goes None, then DA, then UA because DA is missing. A stored UA
        ' with only DA present goes back to DA. With neither server present the choice is None.
        If Not IsOpcDaServerInstalled AndAlso Not IsOpcUaServerInstalled Then
            mOpcServerToStart = OpcServerType.None
        Else
            If mOpcServerToStart = OpcServerType.None Then
                mOpcServerToStart = OpcServerType.DA
            End If

            If mOpcServerToStart = OpcServerType.DA AndAlso Not IsOpcDaServerInstalled Then
                mOpcServerToStart = OpcServerType.UA
            End If

            If mOpcServerToStart = OpcServerType.UA AndAlso Not IsOpcUaServerInstalled Then
                mOpcServerToStart = OpcServerType.DA
            End If
        End If

        ' The stored integer is cast without a range check.
        mDrToStart = CType(FileIni.LeggiChiave(chDrToStart, CInt(DrType.Standard)), DrType)
        If leggiProgrammi(FileIni) Then dirty = True

        mIsDebug = FileIni.LeggiChiave(chIsDebug, False)

        ' Set True regardless of the file. The key is written back only while it is True.
        mTws5Enabled = True

        mIsModbusTCP = FileIni.LeggiChiave(chIsModbusTCP, False)
        mCheckUpdate = FileIni.LeggiChiave(chCheckUpdate, True)
        mSoftwareLicence = FileIni.LeggiChiave(chSoftwareLicence, False)
        mAutoscroll = FileIni.LeggiChiave(chAutoscroll, False)

        ' With actualLanguage the stored language is ignored, and the UI culture decides it
        ' through getLanguage. A stored name that does not parse falls back to Italian and
        ' triggers a rewrite.
        If actualLanguage Then
            mLanguage = getLanguage()
        Else
            Try
                mLanguage = CType([Enum].Parse(GetType(Languages), FileIni.LeggiChiave(chLanguage, Languages.Italiano.ToString)), Languages)
            Catch ex As Exception
                mLanguage = Languages.Italiano
                dirty = True
            End Try
        End If


        ' A missing default folder is created. A missing custom folder is replaced by the default
        ' one, but dirty is not set, so the file keeps the old value until the next save.
        If mCartellaProgetti = defaultPath Then
            If Not Directory.Exists(mCartellaProgetti) Then
                Directory.CreateDirectory(mCartellaProgetti)
            End If
        Else
            If Not Directory.Exists(mCartellaProgetti) Then
                mCartellaProgetti = defaultPath
                If Not Directory.Exists(mCartellaProgetti) Then
                    Directory.CreateDirectory(mCartellaProgetti)
                End If
            End If
        End If

        mParametriPsSlave.ReadFromIni(FileIni, sezPSSlave)
        mParametriPsMaster.ReadFromIni(FileIni, sezPSMaster)
        mParametriPsJack.ReadFromIni(FileIni, sezPSJack)
        mParametriPsModem.ReadFromIni(FileIni, sezModem)
        mParametriTcp.ReadFromIni(FileIni, sezTCPSlave)
        mAttesaInvioComandi = FileIni.LeggiChiave(chAttesaInvioComandi, 0)
        ' The jack port always gets 2400 baud, no parity, 1 stop bit and 8 data bits, overriding
        ' whatever ReadFromIni loaded.
        With ParametriPsJack()
            .BaudRate = 2400
            .Parity = "N"
            .StopBit = 1
            .Lenght = 8
        End With

        FileIni.Sezione = sezIndirizziIP

        mIndirizziIP.Clear()
        ' Keys are read from "0" upward and stop at the first empty one, so a gap in the numbering
        ' drops every later address.
        For i = 0 To MAX_IP_ADDRESS_NUM - 1
            nomeModulo = FileIni.LeggiChiave(i.ToString, String.Empty)
            If String.IsNullOrEmpty(nomeModulo) Then Exit For
            Config.mIndirizziIP.Add(nomeModulo)
        Next
        ' An empty list gets one built-in address, so IndirizziIP is never empty after loading.
        If mIndirizziIP.Count = 0 Then Config.mIndirizziIP.Add("192.168.90.101")
        If dirty Then
            SalvaImpostazioniGlobali()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' All 20 numbered keys are deleted before rewriting. This stops a shorter list from leaving
    ''' old entries behind. Entries past the twentieth are not saved.
    ''' </summary>
    Public Sub SalvaIndirizziIP()
        Try
            Dim inifile As New INI(FileImpostazioni)
            inifile.LoadFile()
            inifile.Sezione = sezIndirizziIP
            For i As Integer = 0 To MAX_IP_ADDRESS_NUM - 1
                inifile.CancellaChiave(sezIndirizziIP, i.ToString)
            Next
            For i As Integer = 0 To Math.Min(MAX_IP_ADDRESS_NUM, mIndirizziIP.Count) - 1
                inifile.ScriviChiave(i.ToString, mIndirizziIP(i))
            Next
            inifile.SaveFile()
        Catch ex As Exception
            If mLog IsNot Nothing Then mLog.WriteException(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the list in most-recent-first order. For example, adding B to [A, B, C] gives [B, A,
    ''' C]. The loop runs backwards so RemoveAt does not skip the next item. Null or empty input is
    ''' ignored, and every change is saved at once.
    ''' </summary>
    Public Sub AddIndirizzoIP(address As String)
        If String.IsNullOrEmpty(address) Then Exit Sub
        For i As Integer = mIndirizziIP.Count - 1 To 0 Step -1
            If mIndirizziIP(i) = address Then mIndirizziIP.RemoveAt(i)
        Next
        mIndirizziIP.Insert(0, address)
        SalvaIndirizziIP()
    End Sub

    ''' <summary>
    ''' Each family of modules uses its own baud-rate table, and aliases follow their targets.
    ''' Z_TWS1, Z_TWS1_485 and Z_TWS1_WIFI share the Baudrate3 branch, Z_TWCAN uses Baudrate2, and
    ''' CLM_MINI_A uses Baudrate5. For Z4DI2AI2DO, and its alias TWS4IO_WIFI_DIgraySonda, the
    ''' module's own BaudRate is returned and the argument is ignored. An unknown rate gives -1.
    ''' </summary>
    Public Function BaudrateToID(ByVal m As ZNET.Moduli.Modulo, ByVal baudrate As Integer) As Integer
        Select Case m.Tipo
            Case TipoModulo.S401s
                Return GetIDFromNome(mTabelle.Baudrate2, baudrate.ToString)
            Case TipoModulo.ZC24DI, TipoModulo.ZC24DO, TipoModulo.ZC16DI8DO
                Return GetIDFromNome(mTabelle.Baudrate3, baudrate.ToString)
            Case TipoModulo.ZDAQPID
                Return GetIDFromNome(mTabelle.Baudrate5, baudrate.ToString)
            Case TipoModulo.S203TAD
                Return GetIDFromNome(mTabelle.Baudrate6, baudrate.ToString)
            Case TipoModulo.Z4DI2AI2DO
                Return m.BaudRate
            Case Else
                Return GetIDFromNome(mTabelle.Baudrate, baudrate.ToString)
        End Select
    End Function

    ''' <summary>
    ''' This is the reverse of BaudrateToID and uses the same tables. An ID missing from its table
    ''' comes back as its own text, so the result is the ID itself. For example, ID 7 with no row
    ''' returns 7. A name that is not numeric makes Integer.Parse throw.
    ''' </summary>
    Public Function IDToBaudrate(ByVal m As ZNET.Moduli.Modulo, ByVal id As Integer) As Integer
        Select Case m.Tipo
            Case TipoModulo.S401s
                Return Integer.Parse(GetNomeFromID(mTabelle.Baudrate2, id))
            Case TipoModulo.ZC24DI, TipoModulo.ZC24DO, TipoModulo.ZC16DI8DO
                Return Integer.Parse(GetNomeFromID(mTabelle.Baudrate3, id))
            Case TipoModulo.ZDAQPID
                Return Integer.Parse(GetNomeFromID(mTabelle.Baudrate5, id))
            Case TipoModulo.S203TAD
                Return Integer.Parse(GetNomeFromID(mTabelle.Baudrate6, id))
            Case TipoModulo.Z4DI2AI2DO
                Return m.BaudRate
            Case Else
                Return Integer.Parse(GetNomeFromID(mTabelle.Baudrate, id))
        End Select
    End Function

    ''' <summary>
    ''' Items are appended from column 1 (the names), in row order, so SelectedIndex is the row
    ''' index. The combo is not cleared first.
    ''' </summary>
    Public Sub CaricaCombo(ByVal cmb As ComboBox, ByVal dt As DataTable)
        For i As Integer = 0 To dt.Rows.Count - 1
            cmb.Items.Add(dt.Rows(i)(1))
        Next
    End Sub

    ''' <summary>
    ''' Column 0 is treated as the ID and column 1 as the name. A missing ID returns its own text
    ''' instead of failing.
    ''' </summary>
    Public Function GetNomeFromID(ByVal dt As DataTable, ByVal ID As Integer) As String
        Dim dr As DataRow()
        dr = dt.Select(dt.Columns(0).ColumnName & "=" & ID)
        If dr.Length = 0 Then Return ID.ToString
        Return dr(0)(1).ToString
    End Function

    Public Function GetIDFromNome(ByVal dt As DataTable, ByVal Nome As String) As Integer
        Dim dr As DataRow()
        ' Single quotes are doubled so the name is a valid DataTable.Select string literal, and
        ' Nothing is treated as empty. For example, O'K becomes 'O''K'. No match gives -1.
        dr = dt.Select(dt.Columns(1).ColumnName & "='" & If(Nome, String.Empty).Replace("'", "''") & "'")
        If dr.Length = 0 Then Return -1
        Return Integer.Parse(dr(0)(0).ToString)
    End Function

    ''' <summary>
    ''' Maps the neutral UI culture name to a specific culture. Any other name, including "it" and
    ''' specific names such as "en-US", gives it-IT. setLanguage sets only "en" or "it", so both of
    ''' those map as expected.
    ''' </summary>
    Public Function GetCultureInfo() As CultureInfo
        Select Case System.Threading.Thread.CurrentThread.CurrentUICulture.Name
            Case "en"
                Return New CultureInfo("en-GB")
            Case "fr"
                Return New CultureInfo("fr-FR")
            Case "de"
                Return New CultureInfo("de-DE")
            Case "es"
                Return New CultureInfo("es-ES")
            Case Else '"it"
                Return New CultureInfo("it-IT")
        End Select
    End Function

    ''' <summary>
    ''' Strips a DOMAIN\ prefix. When the name splits into more than one part at the backslash, the
    ''' second part is returned, otherwise the full name.
    ''' </summary>
    Public Function GetUserName() As String
        Dim v As String()
        v = My.User.Name.SplitEx("\", True)
        If v.Length > 1 Then
            Return v(1)
        Else
            Return My.User.Name
        End If

    End Function

    Public ReadOnly Property Costante() As ClsCostanti
        Get
            Return mCostante
        End Get
    End Property

    Public ReadOnly Property NomiModuliUser() As List(Of String)
        Get
            Return mNomiModuliUser
        End Get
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
    ''' No separator is added between the settings folder and the subfolder name.
    ''' </summary>
    Public ReadOnly Property CartellaModuli() As String
        Get
            Return CartellaImpostazioni & "User Modules"
        End Get
    End Property

    Public Property CartellaProgetti() As String
        Get
            Return mCartellaProgetti
        End Get
        Set(ByVal Value As String)
            mCartellaProgetti = Value
        End Set
    End Property

    ''' <summary>
    ''' Computed and cached on first access, and the folder is created then. Every path built from
    ''' it, including FileImpostazioni, therefore exists after the first read.
    ''' </summary>
    Public ReadOnly Property CartellaImpostazioni() As String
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

    Public ReadOnly Property CartellaInstallazione() As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & Res.CommonRes.ZNET_InstallFolder
        End Get
    End Property

    Public ReadOnly Property FileImpostazioni() As String
        Get
            Return CartellaImpostazioni & Res.CommonRes.ZNETFileName & ".ini"
        End Get
    End Property

    Public ReadOnly Property FileLog() As String
        Get
            ' ChangeExtension swaps the assembly name's extension for .log, inside the settings
            ' folder.
            Return Path.ChangeExtension(CartellaImpostazioni & Landador.Configurazione.App.Assembly, "log")
        End Get
    End Property

    Public Property PathWebFactory() As String
        Get
            Return mPathWebFactory
        End Get
        Set(ByVal Value As String)
            mPathWebFactory = Value
        End Set
    End Property

    Public Property PathCodesys() As String
        Get
            Return mPathCodesys
        End Get
        Set(ByVal Value As String)
            mPathCodesys = Value
        End Set
    End Property

    Public Property PathStraton() As String
        Get
            Return mPathStraton
        End Get
        Set(ByVal Value As String)
            mPathStraton = Value
        End Set
    End Property

    Public ReadOnly Property PathOpcDaServer() As String
        Get
            Return mPathOpcDaServer
        End Get
    End Property

    Public ReadOnly Property PathOpcUaServer() As String
        Get
            Return mPathOpcUaServer
        End Get
    End Property

    Public Property OpcServerToStart() As OpcServerType
        Get
            Return mOpcServerToStart
        End Get
        Set
            mOpcServerToStart = Value
        End Set
    End Property

    ''' <summary>
    ''' DataRecorder che la Console avvia per un file (chiave "DrToStart" delle impostazioni).
    ''' </summary>
    Public Property DrToStart() As DrType
        Get
            Return mDrToStart
        End Get
        Set
            mDrToStart = Value
        End Set
    End Property

    ''' <summary>
    ''' Only a UI culture named exactly "it" gives Italian. Every other culture, such as "it-IT" or
    ''' "fr", gives English.
    ''' </summary>
    Private Function getLanguage() As Languages
        If System.Threading.Thread.CurrentThread.CurrentUICulture.Name = "it" Then
            Return Languages.Italiano
        Else
            Return Languages.English
        End If
    End Function

    ''' <summary>
    ''' CurrentCulture gets the specific culture used for number and date formatting, and
    ''' CurrentUICulture the neutral one. Each text resource class is then pointed at
    ''' CurrentCulture. Both settings affect only the calling thread, so threads started earlier
    ''' keep their own cultures.
    ''' </summary>
    Private Sub setLanguage(ByVal l As Languages)
        Dim lng As String
        Dim culture As String
        Select Case l
            Case Languages.English
                lng = "en-GB"
                culture = "en"
            Case Else
                lng = "it-IT"
                culture = "it"
        End Select
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo(lng)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo(culture)
        TestiLoc.Allarme.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.Common.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.frmMain.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.frmModuli.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.frmWizardModuli.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.Http.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.IntestazioniTabelle.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.Moduli.Culture = Threading.Thread.CurrentThread.CurrentCulture
        TestiLoc.TWS.Culture = Threading.Thread.CurrentThread.CurrentCulture
        Landador.Testi.TestiComuni.Culture = Threading.Thread.CurrentThread.CurrentCulture
    End Sub

    ''' <summary>
    ''' Resource names are the namespace of Config plus "." plus the file name. A name with no
    ''' matching resource gives Nothing.
    ''' </summary>
    Private Function getResourceStream(ByVal nome As String) As Stream
        Dim ass As [Assembly] = [Assembly].GetExecutingAssembly
        Dim nomeSpazio As String = GetType(Config).Namespace
        Return ass.GetManifestResourceStream(nomeSpazio & "." & nome)
    End Function

#Region "Set controlli utility"

    ''' <summary>
    ''' Clamps the value into the control's range, because setting Value outside Minimum..Maximum
    ''' throws ArgumentOutOfRangeException. For example, with Minimum 0 and Maximum 100, a value of
    ''' 150 sets 100 and -5 sets 0.
    ''' </summary>
    Public Sub SetNumericUpDownValue(ByVal nu As NumericUpDown, ByVal value As Integer)
        If value < nu.Minimum Then
            nu.Value = nu.Minimum
        ElseIf value > nu.Maximum Then
            nu.Value = nu.Maximum
        Else
            nu.Value = value
        End If
    End Sub
#End Region

End Module
