' Holds the network, web, time, modem, VPN, DDNS, watchdog and port-forwarding settings of one TWS
' target, loads and saves them in the Straton section of an INI, and renders them as the
' fixed-position text files setup.txt, setupUser.txt, mobile_router.txt and ddns_conf.txt. It also
' manages the Straton project on disk: it copies a template project, runs K5B.exe to convert,
' export, merge and build it, and in Znet2Xml rewrites the exported Straton.xml by replacing every
' node marked "_ZNET_" with nodes generated from the parent's variables, modules, serial lines and
' S7 connections. Most state beyond the settings lives in the parent TWS given to the constructor:
' project folder, project name, target type, modules and log. The shared file paths fix the
' working order: ExportStratonXml writes Straton.xml, Znet2Xml reads it and writes appli.EQV and
' the CSV files, and UpdateStraton merges Straton.xml back and copies appli.EQV into the project
' subfolder.
Imports System.IO
Imports Landador.Utils
Imports System.Reflection
Imports System.Text
Imports Landador.Configurazione
Imports Landador.Extensions
Imports Landador.Utility
Imports C1.C1Zip
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Threading

Public Class StratonProperties

#Region "Constant"

#Region "Folder/file name"

    ''' <summary>
    ''' Names of files kept in the project folder or sent to the target. FILENAME_VPN_CONFIGURATION
    ''' is joined to the project folder by FileNameVpnConfiguration; FILE_APPLI_XML and
    ''' FILE_APPLI_EQV are looked up both in the project folder and in the Straton project
    ''' subfolder, which is why CopyEmptyProject, DeleteProject and UpdateStraton copy them between
    ''' the two.
    ''' </summary>
    Public Const FILENAME_VPN_CONFIGURATION As String = "ovpn.conf"
    Public Const FILE_SETUPTXT As String = "setup.txt"
    Public Const FILE_SETUPUSERTXT As String = "setupUser.txt"
    Public Const FILE_DIGIO_CONFTXT As String = "digio_conf.txt"
    Public Const FILE_RECONF_PENDING As String = "reconf_pending"
    Public Const FILENAME_SHMCSV As String = "shm.csv"
    Public Const FILE_MOBILE_ROUTERTXT As String = "mobile_router.txt"
    Public Const FILE_DDNS_CONFTXT As String = "ddns_conf.txt"
    Public Const FILE_APPLYXTI As String = "Appli.xti"
    Public Const FILE_APPLI_XML As String = "appli.xml"
    Public Const FILE_APPLI_EQV As String = "appli.EQV"
    Public Const FILE_APPLI_CPO As String = "appli.CPO"

#End Region ' "Folder/file name"

#Region "Extension"

    ''' <summary>
    ''' Wildcard patterns passed to Directory.GetFiles. EXT_ICD is used to move ICD files into the
    ''' Straton project subfolder in CopyEmptyProject and to copy them back out in DeleteProject, so
    ''' both methods must keep using the same pattern.
    ''' </summary>
    Public Const EXT_ICD As String = "*.icd"
    Public Const EXT_SCL As String = "*.scl"

#End Region ' "Extension"

#Region "ZNET Variables"

    ''' <summary>
    ''' ZNET_VARIABLES is the DESC value that getSharedMemory uses to find or create the
    ''' fieldbusslave node under the ZNET_SHM master, so it has to match what earlier runs wrote
    ''' into Straton.xml.
    ''' </summary>
    Public Const ZNET_VARIABLES As String = "ZNET_VARIABLES"
    Public Const CPU_ErrorReport_dummy As String = "CPU_ErrorReport_dummy"

#End Region ' "ZNET Variables"

#End Region ' "Constant"

#Region "Define"

#Region "DnsMode"

    ''' <summary>
    ''' Stored in the INI as its integer value and written as row #49 of the Linux setup.txt, where
    ''' DHCP gives 1 and any other value gives 0.
    ''' </summary>
    Public Enum DnsModeType
        [Static] = 0
        DHCP = 1
    End Enum

#End Region ' "DnsMode"

#Region "EthernetModeType"

    ''' <summary>
    ''' ReadFromIni defaults to LanWan on the bridge-version targets and to Switch on the rest.
    ''' LanWan also forces IpAddress2ON to True while loading, and it is written as 1 in row #48 of
    ''' setup.txt.
    ''' </summary>
    Public Enum EthernetModeType
        Switch = 0
        LanWan = 1
    End Enum

#End Region ' "EthernetModeType"

#Region "FileTransferProtocol"

    ''' <summary>
    ''' The integer value goes straight into row #55 of setup.txt. ReadFromIni defaults to Sftp for
    ''' the RT targets and R_PASS_S and to FtpSftp for the rest, and uses that same default when the
    ''' stored integer is not a declared member.
    ''' </summary>
    Public Enum FileTransferProtocolType
        FtpSftp = 0
        Sftp = 1
        Ftp = 2
        ''' <summary>Files go over the serial line (TWS4 mini RTU targets, no network).</summary>
        FTPSerial = 3
    End Enum

#End Region ' "FileTransferProtocol"

#Region "Ddns"

    ''' <summary>
    ''' The integer value is written as row #1 of ddns_conf.txt; a stored integer that is not
    ''' declared here is read back as None.
    ''' </summary>
    Public Enum DdnsType
        None = 0
        DyndnsIt = 1
        DyndnsOrg = 2
        NoIpCom = 3
    End Enum

#End Region ' "Ddns"

#Region "UpsMode"

    ''' <summary>
    ''' The UpsMode property is typed Integer rather than this enum; its value only reaches the
    ''' target as row #60 of setup.txt, written for R_PASS_S and RT targets.
    ''' </summary>
    Public Enum UpsModeType
        Off = 0
        ShutdownCurrent = 1
        ShutdownBattery = 2
    End Enum

#End Region ' "UpsMode"

#Region "VpnMode"

    ''' <summary>
    ''' Value 1 is not declared. Row #36 of setup.txt writes 0 for OpenVpn and 2 for any other mode,
    ''' so the numbers here line up with that row.
    ''' </summary>
    Public Enum VpnModeType
        OpenVpn = 0
        VpnBox = 2
    End Enum

#End Region ' "VpnMode"

#Region "WebServerProtocol"

    ''' <summary>
    ''' The integer value is written as row #52 of setup.txt; ReadFromIni falls back to HttpHttps
    ''' when the stored integer is not declared.
    ''' </summary>
    Public Enum WebServerProtocolType
        HttpHttps = 0
        Https = 1
        Http = 2
        ''' <summary>No web server: the TWS4 mini RTU targets are configured over the serial line.</summary>
        Serial = 3
    End Enum

#End Region ' "WebServerProtocol"

#End Region

#Region "Variables INI"

    ''' <summary>
    ''' Revision strings written as the first row of their files: SetupUserTxtVersion for
    ''' setupUser.txt, MobileRouterTxtVersion for mobile_router.txt and DdnsConfTxtVersion for
    ''' ddns_conf.txt. setup.txt takes its revision from LinuxSetupTxtVersion instead.
    ''' </summary>
    Public Const DigioConfTxtVersion As String = "0"
    Public Const SetupUserTxtVersion As String = "1"
    Public Const MobileRouterTxtVersion As String = "2"
    Public Const DdnsConfTxtVersion As String = "0"
    ''' <summary>Articolo Straton.ini</summary>
    Private Const sezStraton As String = "Straton"

#Region "Variabili"

    'Straton
    Private Const chSharedMemoryEnabled As String = "SharedMemoryEnabled"

#End Region 'Variabili

#Region "Comunicazione"

    ''' <summary>
    ''' Key names inside the sezStraton section. ReadFromIni and WriteToIni both use these
    ''' constants, so renaming a value here makes older INI files load their defaults for that key.
    ''' </summary>
    Private Const chSharedMemorySize As String = "SharedMemorySize"
    Private Const chDhcpClient As String = "DhcpClient"
    Private Const chIpMask As String = "IpMask"
    Private Const chGateway As String = "Gateway"
    Private Const chDns As String = "Dns"
    Private Const chWebRootUser As String = "WebRootUser"
    Private Const chWebRootPassword As String = "WebRootPassword"
    Private Const chWebUser As String = "WebUser"
    Private Const chWebPassword As String = "WebPassword"
    Private Const chWebUserGuest As String = "WebUserGuest"
    Private Const chWebPasswordGuest As String = "WebPasswordGuest"
    Private Const chStratonPort As String = "StratonPort"
    Private Const chRedundancy As String = "Redundancy"
    Private Const chRedundancyIp As String = "RedundancyIp"

#End Region 'Comunicazione

#Region "Time Service"

    Private Const chNTP As String = "NTP"
    Private Const chPrimaryNTPServer As String = "PrimaryNTPServer"
    Private Const chSecondaryNTPServer As String = "SecondaryNTPServer"
    Private Const chTimeZone As String = "TimeZone"
    Private Const chNTPSyncFrequency As String = "NTPSyncFrequency"
    Private Const chOraLegale As String = "OraLegale"

#End Region 'Time Service

#Region "PPP"

    Private Const chFtpUser As String = "FtpUser"
    Private Const chFtpPassword As String = "FtpPassword"
    Private Const chPPP As String = "PPP"
    ''' <summary>
    ''' The ModemAvailable value is stored under the key text PPPSerialPort, so the constant name
    ''' and the key in the file differ; keep the text unchanged or existing files lose the setting.
    ''' </summary>
    Private Const chModemAvailable As String = "PPPSerialPort"
    Private Const chGprsApn As String = "GprsApn"
    Private Const chApnModeManual As String = "ApnModeManual"
    Private Const chPppAutentication As String = "PPPAutentication"
    Private Const chGprsUser As String = "GprsUser"
    Private Const chGprsPassword As String = "GprsPassword"
    Private Const chPIN As String = "PIN"
    Private Const chNetworkRedundancy As String = "NetworkRedundancy"
    Private Const chNpTestPing As String = "NpTestPing"
    Private Const chPingEnabled As String = "PingEnabled"
    Private Const chTestPing As String = "TestPing"
    Private Const chPingTime As String = "PingTime"
    Private Const chPingRetry As String = "PingRetry"
    Private Const chPingDelayBetweenRetry As String = "PingDelayBetweenRetry"
    Private Const chOperatorMode As String = "OperatorMode"
    Private Const chOperatorName As String = "OperatorName"

#End Region 'PPP

#Region "Azienda"

    Private Const chVpnMode As String = "VpnMode"
    Private Const chVPN As String = "VPN"
    Private Const chFileCaCert As String = "FileCaCert"
    Private Const chFileClientCert As String = "FileClientCert"
    Private Const chFileClientKey As String = "FileClientKey"
    Private Const chFileAggiuntivo As String = "FileAggiuntivo"
    Private Const chVpnBox As String = "VpnBox"
    Private Const chVpnBoxServer As String = "VpnBoxServer"
    Private Const chVpnBoxPassword As String = "VpnBoxPassword"
    Private Const chVpnBoxTagName As String = "VpnBoxTagName"
    Private Const chVpnBoxPeriod As String = "VpnBoxPeriod"
    Private Const chIpAddress2ON As String = "IpAddress2ON"
    Private Const chIpAddress2 As String = "IpAddress2"
    Private Const chIpMask2 As String = "IpMask2"
    Private Const chDHCP As String = "DHCP"
    Private Const chDHCP2 As String = "DHCP2"
    Private Const chWatchdog As String = "Watchdog"
    Private Const chWatchdogTimeout As String = "WatchdogTimeout"
    Private Const chLog As String = "Log"
    Private Const chLogFolderShared As String = "LogFolderShared"
    Private Const chWebServerPort As String = "WebServerPort"
    Private Const chWebServerProtocol As String = "WebServerProtocol"
    Private Const chWebServerHttpUserPort As String = "WebServerHttpUserPort"
    Private Const chWebServerHttpsPort As String = "WebServerHttpsPort"
    Private Const chFileTransferProtocol As String = "FileTransferProtocol"
    Private Const chFtpPort As String = "FtpPort"
    Private Const chSftpPort As String = "SftpPort"
    Private Const chModbusWritePeriodic As String = "ModbusWritePeriodic"

#End Region

#Region "Ethernet Switch"

    Private Const chRouter As String = "Router"
    Private Const chDnsServer As String = "DnsServer"
    Private Const chVpnLanAccess As String = "VpnLanAccess"
    Private Const chMobileAccess As String = "MobileAccess"
    Private Const chDhcpServer As String = "DhcpServer"
    ''' <summary>
    ''' The DHCP range keys carry no Dhcp prefix in the file: FirstAddress, LastAddress and
    ''' LeaseTime.
    ''' </summary>
    Private Const chDhcpFirstAddress As String = "FirstAddress"
    Private Const chDhcpLastAddress As String = "LastAddress"
    Private Const chDhcpLeaseTime As String = "LeaseTime"

    Private Const chEthernetMode As String = "EthernetMode"
    Private Const chDnsMode As String = "DnsMode"

    Private Const chModificaDaDiscovery As String = "ModificaDaDiscovery"

#End Region

#Region "DDNS"
    Private Const chDDNS_Type As String = "DDNS_Type"

    ''' <summary>Hostname</summary>
    Private Const chDDNS_Hostname As String = "DDNS_Hostname"

    ''' <summary>Username</summary>
    Private Const chDDNS_User As String = "DDNS_User"

    ''' <summary>Password</summary>
    Private Const chDDNS_Password As String = "DDNS_Password"

#End Region ' "DDNS"

    ''' <summary>Segmento Variabili Complesse</summary>
    Private Const chComplexVarSegment As String = "CTSEG"

#End Region

#Region "Property"

#Region "Properties"

#Region "Directory"

    ''' <summary>
    ''' Chooses the template subfolder under App.Directory. The target checks come before the
    ''' telecontrol option, so a telecontrol project on Z_MINIRTU or Z_TWS11 still gets the target's
    ''' own folder. The result ends with a backslash, so file names are appended directly, as
    ''' CopyEmptyProject does with stratonproject.w5l.
    ''' </summary>
    Public ReadOnly Property StratonFolder() As String
        Get
            Dim versionFolder As String
            If mParent.Target = TWS.TargetType.Z_MINIRTU Then
                versionFolder = "StratonMinirtu\"
            ElseIf mParent.Target = TWS.TargetType.Z_TWS11 Then
                versionFolder = "StratonTws11\"
            ElseIf mParent.Opzioni.IsTelecontrollo Then
                versionFolder = "StratonTelecontrollo\"
            Else
                versionFolder = "Straton\"
            End If
            Return App.Directory & versionFolder
        End Get
    End Property

#End Region ' "Directory"

#Region "Firmware"

    Private mFirmwareRelease As String = String.Empty
    Public Property FirmwareRelease() As String
        Get
            Return mFirmwareRelease
        End Get
        Set(ByVal value As String)
            mFirmwareRelease = value
        End Set
    End Property
    ''' <summary>
    ''' Owning TWS, set by the constructor. Paths, target checks, serial lines, modules and the log
    ''' are all reached through it, so every member below depends on it.
    ''' </summary>
    Dim mParent As TWS

#End Region ' "Firmware"

#Region "ForwardingRule"
    ''' <summary>
    ''' Holds five rules created by the constructor with indexes 0 to 4. ReadFromIni, WriteToIni and
    ''' Mobile_RouterTxt index exactly 0 to 4, and the property hands out this same list, so a
    ''' caller that removes items makes those loops fail.
    ''' </summary>
    Private mForwardingRule As New List(Of ForwardingRule)()
    Public ReadOnly Property ForwardingRule() As List(Of ForwardingRule)
        Get
            Return mForwardingRule
        End Get
    End Property

#End Region ' "ForwardingRule"

#Region "IsReboot"
    Private mIsReboot As Boolean
    Public Property IsReboot() As Boolean
        Get
            Return mIsReboot
        End Get
        Set(ByVal value As Boolean)
            mIsReboot = value
        End Set
    End Property

#End Region ' "IsReboot"

#End Region ' "Properties"

#Region "Articoli INI"

#Region "Straton"

    Public Property EthernetMode() As EthernetModeType
        Get
            Return mEthernetMode
        End Get
        Set(ByVal value As EthernetModeType)
            mEthernetMode = value
        End Set
    End Property
    ''' <summary>
    ''' Set by ReadFromIni only after an Enum.IsDefined check, and it also decides whether the
    ''' second address is forced on during loading.
    ''' </summary>
    Private mEthernetMode As EthernetModeType

    Public Property DnsMode() As DnsModeType
        Get
            Return mDnsMode
        End Get
        Set(ByVal value As DnsModeType)
            mDnsMode = value
        End Set
    End Property
    Private mDnsMode As DnsModeType

    ''' <summary>
    ''' Defaults to True when the key is missing; written as row #47 of the Linux setup.txt.
    ''' </summary>
    Private mModificaDaDiscovery As Boolean
    Public Property ModificaDaDiscovery As Boolean
        Get
            Return mModificaDaDiscovery
        End Get
        Set(ByVal value As Boolean)
            mModificaDaDiscovery = value
        End Set
    End Property

#Region "Variabili"
    ''' <summary>
    ''' When True, Znet2Xml adds a fieldbus variable to the ZNET_SHM slave for each generated
    ''' variable and checks the final offset against SharedMemorySize. ReadFromIni defaults it to
    ''' False for Z_MINIRTU and Z_TWS11 and to True for the other targets.
    ''' </summary>
    Private mSharedMemoryEnabled As Boolean
    Public Property SharedMemoryEnabled As Boolean
        Get
            Return mSharedMemoryEnabled
        End Get
        Set(ByVal value As Boolean)
            mSharedMemoryEnabled = value
        End Set
    End Property

    Private mSharedMemorySize As Integer
    Public Property SharedMemorySize As Integer
        Get
            ' A parent that reports IsMiniRTU always gets 4096, whatever is stored. ReadFromIni
            ' only loads the stored size for non-mini targets, but WriteToIni saves the field for
            ' all of them. Znet2Xml and getSharedMemory use this getter, not the field, for the
            ' SIZE attribute and the overflow check.
            If mParent.IsMiniRTU Then
                Return 4096
            Else
                Return mSharedMemorySize
            End If
        End Get
        Set(ByVal value As Integer)
            mSharedMemorySize = value
        End Set
    End Property

#End Region 'Variabili

#Region "Comunicazione"

    Private mRouter As Boolean
    ''' <summary>
    ''' Indica se il router deve essere abilitato
    ''' </summary>
    Public Property Router As Boolean
        Get
            Return mRouter
        End Get
        Set(ByVal value As Boolean)
            mRouter = value
        End Set
    End Property

    Private mDnsServer As Boolean
    ''' <summary>
    ''' Indica se abilitare il DNS server
    ''' </summary>
    Public Property DnsServer As Boolean
        Get
            Return mDnsServer
        End Get
        Set(ByVal value As Boolean)
            mDnsServer = value
        End Set
    End Property

    Private mVpnLanAccess As Boolean
    ''' <summary>
    ''' Indica se abilitare l'accesso LAN della VPN
    ''' </summary>
    Public Property VpnLanAccess As Boolean
        Get
            Return mVpnLanAccess
        End Get
        Set(ByVal value As Boolean)
            mVpnLanAccess = value
        End Set
    End Property

    Private mMobileAccess As Boolean
    ''' <summary>
    ''' Indica se abilitare l'accesso da rete mobile (GSM)
    ''' </summary>
    Public Property MobileAccess As Boolean
        Get
            Return mMobileAccess
        End Get
        Set(ByVal value As Boolean)
            mMobileAccess = value
        End Set
    End Property

    Private mDhcpServer As Boolean
    ''' <summary>
    ''' Indica se abilitare il server DHCP
    ''' </summary>
    Public Property DhcpServer As Boolean
        Get
            Return mDhcpServer
        End Get
        Set(ByVal value As Boolean)
            mDhcpServer = value
        End Set
    End Property

    ''' <summary>
    ''' The DHCP range is kept as free text, read with defaults and written unchanged as rows #03
    ''' and #04 of mobile_router.txt; nothing in this class parses the addresses.
    ''' </summary>
    Private mDhcpFirstAddress As String
    ''' <summary>
    ''' Primo indirizzo assegnabile dal server DHCP
    ''' </summary>
    Public Property DhcpFirstAddress As String
        Get
            Return mDhcpFirstAddress
        End Get
        Set(ByVal value As String)
            mDhcpFirstAddress = value
        End Set
    End Property

    Private mDhcpLastAddress As String
    ''' <summary>
    ''' Ultimo indirizzo assegnabile dal server DHCP
    ''' </summary>
    Public Property DhcpLastAddress As String
        Get
            Return mDhcpLastAddress
        End Get
        Set(ByVal value As String)
            mDhcpLastAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Lease time in minutes, default 15, written as row #05 of mobile_router.txt.
    ''' </summary>
    Private mDhcpLeaseTime As Integer
    ''' <summary>
    ''' Tempo di lease degli indirizzi DHCP, in minuti
    ''' </summary>
    Public Property DhcpLeaseTime As Integer
        Get
            Return mDhcpLeaseTime
        End Get
        Set(ByVal value As Integer)
            mDhcpLeaseTime = value
        End Set
    End Property

    ''' <summary>
    ''' Each path here, like every other path in this class, is CartellaProgetto joined directly to
    ''' a file name, so the project folder value must already end with a separator.
    ''' </summary>
    Public ReadOnly Property FileNameVpnConfiguration() As String
        Get
            Return mParent.CartellaProgetto & FILENAME_VPN_CONFIGURATION
        End Get
    End Property

    Public ReadOnly Property FileNameCaCertificate() As String
        Get
            Return mParent.CartellaProgetto & mFileCaCert
        End Get
    End Property

    Public ReadOnly Property FileNameClientCertificate() As String
        Get
            Return mParent.CartellaProgetto & mFileClientCert
        End Get
    End Property

    Public ReadOnly Property FileNameClientKey() As String
        Get
            Return mParent.CartellaProgetto & mFileClientKey
        End Get
    End Property

    Public ReadOnly Property FileNameAggiuntivo() As String
        Get
            Return mParent.CartellaProgetto & mFileAggiuntivo
        End Get
    End Property

    Private mDhcpClient As Boolean = False
    Public Property DhcpClient() As Boolean
        Get
            Return mDhcpClient
        End Get
        Set(ByVal value As Boolean)
            mDhcpClient = value
        End Set
    End Property
    ''' <summary>
    ''' No backing field: the address is the parent's IndirizzoTCP, so the value written to
    ''' setup.txt and the one the parent uses are always the same.
    ''' </summary>
    Public Property IpAddress() As String
        Get
            Return mParent.IndirizzoTCP
        End Get
        Set(ByVal value As String)
            mParent.IndirizzoTCP = value
        End Set
    End Property
    Private mIpMask As String
    Public Property IpMask() As String
        Get
            Return mIpMask
        End Get
        Set(ByVal value As String)
            mIpMask = value
        End Set
    End Property
    Private mGateway As String
    Public Property Gateway() As String
        Get
            Return mGateway
        End Get
        Set(ByVal value As String)
            mGateway = value
        End Set
    End Property
    Private mDns As String
    Public Property Dns() As String
        Get
            Return mDns
        End Get
        Set(ByVal value As String)
            mDns = value
        End Set
    End Property
    Private mWebRootUser As String
    Public Property WebRootUser() As String
        Get
            Return mWebRootUser
        End Get
        Set(ByVal value As String)
            mWebRootUser = value
        End Set
    End Property
    Private mWebRootPassword As String
    Public Property WebRootPassword() As String
        Get
            Return mWebRootPassword
        End Get
        Set(ByVal value As String)
            mWebRootPassword = value
        End Set
    End Property
    Private mWebUser As String
    Public Property WebUser() As String
        Get
            Return mWebUser
        End Get
        Set(ByVal value As String)
            mWebUser = value
        End Set
    End Property
    Private mWebPassword As String
    Public Property WebPassword() As String
        Get
            Return mWebPassword
        End Get
        Set(ByVal value As String)
            mWebPassword = value
        End Set
    End Property
    Private mWebUserGuest As String
    Public Property WebUserGuest() As String
        Get
            Return mWebUserGuest
        End Get
        Set(ByVal value As String)
            mWebUserGuest = value
        End Set
    End Property
    Private mWebPasswordGuest As String
    Public Property WebPasswordGuest() As String
        Get
            Return mWebPasswordGuest
        End Get
        Set(ByVal value As String)
            mWebPasswordGuest = value
        End Set
    End Property
    ''' <summary>
    ''' Delegates to the parent's ModbusSlaveTcpPort. ReadFromIni assigns it through this property,
    ''' so loading the INI also changes the parent; getModbusMaster, getLinuxSetupTxt and
    ''' UpdateAddress read it back from here.
    ''' </summary>
    Public Property StratonPort() As Integer
        Get
            Return mParent.ModbusSlaveTcpPort
        End Get
        Set(ByVal value As Integer)
            mParent.ModbusSlaveTcpPort = value
        End Set
    End Property
    Private mRedundancy As Boolean
    Public Property Redundancy() As Boolean
        Get
            Return mRedundancy
        End Get
        Set(ByVal value As Boolean)
            mRedundancy = value
        End Set
    End Property
    Private mRedundancyIp As String
    Public Property RedundancyIp() As String
        Get
            Return mRedundancyIp
        End Get
        Set(ByVal value As String)
            mRedundancyIp = value
        End Set
    End Property

    Private mNTP As Boolean
    Public Property NTP() As Boolean
        Get
            Return mNTP
        End Get
        Set(ByVal value As Boolean)
            mNTP = value
        End Set
    End Property
    Private mPrimaryNTPServer As String
    Public Property PrimaryNTPServer() As String
        Get
            Return mPrimaryNTPServer
        End Get
        Set(ByVal value As String)
            mPrimaryNTPServer = value
        End Set
    End Property
    Private mSecondaryNTPServer As String
    Public Property SecondaryNTPServer() As String
        Get
            Return mSecondaryNTPServer
        End Get
        Set(ByVal value As String)
            mSecondaryNTPServer = value
        End Set
    End Property
    Private mTimeZone As String
    Public Property TimeZone As String
        Get
            Return mTimeZone
        End Get
        Set(ByVal value As String)
            mTimeZone = value
        End Set
    End Property
    Private mNTPSyncFrequency As Integer
    Public Property NTPSyncFrequency As Integer
        Get
            Return mNTPSyncFrequency
        End Get
        Set(ByVal value As Integer)
            mNTPSyncFrequency = value
        End Set
    End Property

    Private mOraLegale As Boolean
    Public Property OraLegale() As Boolean
        Get
            Return mOraLegale
        End Get
        Set(ByVal value As Boolean)
            mOraLegale = value
        End Set
    End Property
    Private mFtpUser As String
    Public Property FtpUser() As String
        Get
            Return mFtpUser
        End Get
        Set(ByVal value As String)
            mFtpUser = value
        End Set
    End Property
    Private mFtpPassword As String
    Public Property FtpPassword() As String
        Get
            Return mFtpPassword
        End Get
        Set(ByVal value As String)
            mFtpPassword = value
        End Set
    End Property
    Private mPPP As Boolean
    Public Property PPP() As Boolean
        Get
            Return mPPP
        End Get
        Set(ByVal value As Boolean)
            mPPP = value
        End Set
    End Property
    Private mModemAvailable As Integer
    Public Property ModemAvailable() As Integer
        Get
            Return mModemAvailable
        End Get
        Set(ByVal value As Integer)
            mModemAvailable = value
        End Set
    End Property
    Private mApnModeManual As Boolean
    Public Property ApnModeManual() As Boolean
        Get
            Return mApnModeManual
        End Get
        Set(ByVal value As Boolean)
            mApnModeManual = value
        End Set
    End Property

    Private mGprsApn As String
    Public Property GprsApn() As String
        Get
            Return mGprsApn
        End Get
        Set(ByVal value As String)
            mGprsApn = value
        End Set
    End Property
    Private mPppAutentication As Integer
    Public Property PppAutentication() As Integer
        Get
            Return mPppAutentication
        End Get
        Set(ByVal value As Integer)
            mPppAutentication = value
        End Set
    End Property
    Private mGprsUser As String
    Public Property GprsUser() As String
        Get
            Return mGprsUser
        End Get
        Set(ByVal value As String)
            mGprsUser = value
        End Set
    End Property
    Private mGprsPassword As String
    Public Property GprsPassword() As String
        Get
            Return mGprsPassword
        End Get
        Set(ByVal value As String)
            mGprsPassword = value
        End Set
    End Property
    ''' <summary>
    ''' The setter pads and checks the PIN, but ReadFromIni assigns this field directly, so a value
    ''' loaded from the file is kept as it is stored.
    ''' </summary>
    Private mPIN As String = "1234"
    Public Property PIN() As String
        Get
            Return mPIN
        End Get
        Set(ByVal value As String)
            ' Keeps 4 to 6 characters that Integer.TryParse accepts. Short values are padded on
            ' the right with '0', long ones are cut to six, and text that still fails to parse is
            ' replaced by the default PIN. Example: "12" becomes "1200", "1234567" becomes
            ' "123456", and "12a" pads to "12a0", fails to parse and is replaced. A Nothing value
            ' throws on Length.
            If value.Length < 4 Then
                value = value.PadRight(4, "0"c)
            End If
            If value.Length > 6 Then
                value = value.Substring(0, 6)
            End If
            Dim pinInt As Integer
            If Not Integer.TryParse(value, pinInt) Then
                value = "1234"
            End If
            mPIN = value
        End Set
    End Property
    Private mNetworkRedundancy As Boolean
    Public Property NetworkRedundancy() As Boolean
        Get
            Return mNetworkRedundancy
        End Get
        Set(ByVal value As Boolean)
            mNetworkRedundancy = value
        End Set
    End Property
    Private mNpTestPing As String
    Public Property NpTestPing() As String
        Get
            Return mNpTestPing
        End Get
        Set(ByVal value As String)
            mNpTestPing = value
        End Set
    End Property
    Private mPingEnabled As Boolean
    Public Property PingEnabled() As Boolean
        Get
            Return mPingEnabled
        End Get
        Set(ByVal value As Boolean)
            mPingEnabled = value
        End Set
    End Property
    Private mTestPing As String = String.Empty
    Public Property TestPing() As String
        Get
            Return mTestPing
        End Get
        Set(ByVal value As String)
            mTestPing = value
        End Set
    End Property
    Private mPingTime As Integer
    Public Property PingTime() As Integer
        Get
            Return mPingTime
        End Get
        Set(ByVal value As Integer)
            mPingTime = value
        End Set
    End Property

    Private mPingRetry As Integer
    Public Property PingRetry() As Integer
        Get
            Return mPingRetry
        End Get
        Set(ByVal value As Integer)
            mPingRetry = value
        End Set
    End Property

    Private mPingDelayBetweenRetry As Integer
    Public Property PingDelayBetweenRetry() As Integer
        Get
            Return mPingDelayBetweenRetry
        End Get
        Set(ByVal value As Integer)
            mPingDelayBetweenRetry = value
        End Set
    End Property

    Private mOperatorMode As Integer
    Public Property OperatorMode() As Integer
        Get
            Return mOperatorMode
        End Get
        Set(ByVal value As Integer)
            ' Only 0, 1 and 4 are kept, the three modes listed in row #58 of setup.txt; any other
            ' number becomes 0. ReadFromIni assigns the field directly and skips this filter.
            Select Case value
                Case 0, 1, 4
                    mOperatorMode = value
                Case Else
                    mOperatorMode = 0
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Neither ReadFromIni nor WriteToIni touches this value; it only reaches the target as row #60
    ''' of the Linux setup.txt.
    ''' </summary>
    Private mUPS_Mode As Integer = 0
    Public Property UpsMode() As Integer
        Get
            Return mUPS_Mode
        End Get
        Set(ByVal value As Integer)
            mUPS_Mode = value
        End Set
    End Property

    Private mOperatorName As String
    Public Property OperatorName() As String
        Get
            Return mOperatorName
        End Get
        Set(ByVal value As String)
            mOperatorName = value
        End Set
    End Property

    Public Property VpnMode() As VpnModeType
        Get
            Return mVpnMode
        End Get
        Set(ByVal value As VpnModeType)
            mVpnMode = value
        End Set
    End Property
    Private mVpnMode As VpnModeType

    Public Property VPN() As Boolean
        Get
            Return mVPN
        End Get
        Set(ByVal value As Boolean)
            mVPN = value
        End Set
    End Property
    Private mVPN As Boolean
    Private mFileCaCert As String = String.Empty
    Public Property FileCaCert() As String
        Get
            Return mFileCaCert
        End Get
        Set(ByVal value As String)
            mFileCaCert = value
        End Set
    End Property
    Private mFileClientCert As String = String.Empty
    Private mFileClientKey As String = String.Empty
    Private mFileAggiuntivo As String = String.Empty
    Public Property FileClientCert() As String
        Get
            Return mFileClientCert
        End Get
        Set(ByVal value As String)
            mFileClientCert = value
        End Set
    End Property
    Public Property FileClientKey() As String
        Get
            Return mFileClientKey
        End Get
        Set(ByVal value As String)
            mFileClientKey = value
        End Set
    End Property

    Public Property FileAggiuntivo() As String
        Get
            Return mFileAggiuntivo
        End Get
        Set(ByVal value As String)
            mFileAggiuntivo = value
        End Set
    End Property

    Private mVpnBox As Boolean

    Public Property VpnBox() As Boolean
        Get
            Return mVpnBox
        End Get
        Set(ByVal value As Boolean)
            mVpnBox = value
        End Set
    End Property
    Private mVpnBoxServer As String

    Public Property VpnBoxServer() As String
        Get
            Return mVpnBoxServer
        End Get
        Set(ByVal value As String)
            mVpnBoxServer = value
        End Set
    End Property
    Private mVpnBoxPassword As String

    Public Property VpnBoxPassword() As String
        Get
            Return mVpnBoxPassword
        End Get
        Set(ByVal value As String)
            mVpnBoxPassword = value
        End Set
    End Property
    Private mVpnBoxTagName As String

    'persiste il codice del target
    'aggiunto per creare un tagname di default
    Public Property VpnBoxTagName() As String
        Get
            Return mVpnBoxTagName
        End Get
        Set(ByVal value As String)
            mVpnBoxTagName = value
        End Set
    End Property
    Private mVpnBoxPeriod As Integer
    ''' <summary>
    ''' Both the getter and the setter force the field to 1, so the value passed to the setter is
    ''' discarded and row #41 of setup.txt always reads 1.
    ''' </summary>
    Public Property VpnBoxPeriod() As Integer
        Get
            mVpnBoxPeriod = 1
            Return mVpnBoxPeriod
        End Get
        Set(ByVal value As Integer)
            mVpnBoxPeriod = 1
        End Set
    End Property

    Public Property IpAddress2ON() As Boolean
        Get
            Return mIpAddress2ON
        End Get
        Set(ByVal value As Boolean)
            mIpAddress2ON = value
        End Set
    End Property
    Private mIpAddress2ON As Boolean
    Public Property IpAddress2() As String
        Get
            Return mIpAddress2
        End Get
        Set(ByVal value As String)
            mIpAddress2 = value
        End Set
    End Property
    Private mIpAddress2 As String
    Public Property IpMask2() As String
        Get
            Return mIpMask2
        End Get
        Set(ByVal value As String)
            mIpMask2 = value
        End Set
    End Property
    Private mIpMask2 As String
    Public Property DHCP() As Boolean
        Get
            Return mDHCP
        End Get
        Set(ByVal value As Boolean)
            mDHCP = value
        End Set
    End Property
    Private mDHCP As Boolean
    Public Property DHCP2() As Boolean
        Get
            Return mDHCP2
        End Get
        Set(ByVal value As Boolean)
            mDHCP2 = value
        End Set
    End Property
    Private mDHCP2 As Boolean
    Public Property Watchdog() As Boolean
        Get
            Return mWatchdog
        End Get
        Set(ByVal value As Boolean)
            mWatchdog = value
        End Set
    End Property
    Private mWatchdog As Boolean
    ''' <summary>
    ''' The setter clamps to 30..3600: 10 becomes 30 and 5000 becomes 3600. ReadFromIni assigns the
    ''' field directly, so a stored value outside that range is kept until it is set through the
    ''' property.
    ''' </summary>
    Private mWatchdogTimeout As Integer = 60
    Public Property WatchdogTimeout() As Integer
        Get
            Return mWatchdogTimeout
        End Get
        Set(ByVal value As Integer)
            If value < 30 Then
                value = 30
            End If
            If value > 3600 Then
                value = 3600
            End If
            mWatchdogTimeout = value
        End Set
    End Property
    Public Property Log() As Boolean
        Get
            Return mLog
        End Get
        Set(ByVal value As Boolean)
            mLog = value
        End Set
    End Property
    Private mLog As Boolean
    Public Property LogFolderShared() As Boolean
        Get
            Return mLogFolderShared
        End Get
        Set(ByVal value As Boolean)
            mLogFolderShared = value
        End Set
    End Property
    Private mLogFolderShared As Boolean
    ''' <summary>
    ''' ReadFromIni defaults this port to 80 on Z_MINIRTU and Z_TWS11 and to 8080 on other targets;
    ''' it is written as row #19 of the mini layout or row #33 of the Linux layout.
    ''' </summary>
    Public Property WebServerPort() As Integer
        Get
            Return mWebServerPort
        End Get
        Set(ByVal value As Integer)
            mWebServerPort = value
        End Set
    End Property
    Private mWebServerPort As Integer
    Public Property WebServerProtocol() As WebServerProtocolType
        Get
            Return mWebServerProtocol
        End Get
        Set(ByVal value As WebServerProtocolType)
            mWebServerProtocol = value
        End Set
    End Property
    Private mWebServerProtocol As WebServerProtocolType
    Public Property WebServerHttpUserPort() As Integer
        Get
            Return mWebServerHttpUserPort
        End Get
        Set(ByVal value As Integer)
            mWebServerHttpUserPort = value
        End Set
    End Property
    Private mWebServerHttpUserPort As Integer
    Public Property WebServerHttpsPort() As Integer
        Get
            Return mWebServerHttpsPort
        End Get
        Set(ByVal value As Integer)
            mWebServerHttpsPort = value
        End Set
    End Property
    Private mWebServerHttpsPort As Integer

    Public Property FileTransferProtocol() As FileTransferProtocolType
        Get
            Return mFileTransferProtocol
        End Get
        Set(ByVal value As FileTransferProtocolType)
            mFileTransferProtocol = value
        End Set
    End Property
    Private mFileTransferProtocol As FileTransferProtocolType
    Public Property FtpPort() As Integer
        Get
            Return mFtpPort
        End Get
        Set(ByVal value As Integer)
            mFtpPort = value
        End Set
    End Property
    Private mFtpPort As Integer
    Public Property SftpPort() As Integer
        Get
            Return mSftpPort
        End Get
        Set(ByVal value As Integer)
            mSftpPort = value
        End Set
    End Property
    Private mSftpPort As Integer

    Public Property ModbusWritePeriodic() As Boolean
        Get
            Return mModbusWritePeriodic
        End Get
        Set(ByVal value As Boolean)
            mModbusWritePeriodic = value
        End Set
    End Property
    Private mModbusWritePeriodic As Boolean

#Region "DDNS"

    Private mDDNS_Password As String
    Public Property DDNS_Password() As String
        Get
            Return mDDNS_Password
        End Get
        Set(ByVal value As String)
            mDDNS_Password = value
        End Set
    End Property

    Private mDDNS_User As String
    Public Property DDNS_User() As String
        Get
            Return mDDNS_User
        End Get
        Set(ByVal value As String)
            mDDNS_User = value
        End Set
    End Property

    Private mDDNS_Hostname As String
    Public Property DDNS_Hostname() As String
        Get
            Return mDDNS_Hostname
        End Get
        Set(ByVal value As String)
            mDDNS_Hostname = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at None, so a fresh instance writes type 0 to ddns_conf.txt until ReadFromIni or the
    ''' setter changes it.
    ''' </summary>
    Private mDDNS_Type As DdnsType = DdnsType.None
    Public Property DDNS_Type() As DdnsType
        Get
            Return mDDNS_Type
        End Get
        Set(ByVal value As DdnsType)
            mDDNS_Type = value
        End Set
    End Property

#End Region ' "DDNS"

#End Region

#End Region

#End Region

#End Region

#Region "Interface"

#Region "Constructor"

    ''' <summary>
    ''' Binds the owning TWS and creates five ForwardingRule objects, each given this instance and
    ''' its index 0 to 4. Everything that iterates the rules assumes those five indexes exist.
    ''' </summary>
    Friend Sub New(ByVal t As TWS)
        mParent = t
        Dim i As Integer
        For i = 0 To 4
            mForwardingRule.Add(New ForwardingRule(Me, i))
        Next
    End Sub

#End Region ' "Constructor"

#Region "Public"

#Region "Ini"

    ''' <summary>
    ''' Loads every setting from the sezStraton section, choosing defaults by target type, and then
    ''' puts back the section the caller had selected, so the INI object is returned on the section
    ''' it had. A Nothing INI returns at once and leaves every field as it was.
    ''' </summary>
    Public Sub ReadFromIni(ByVal ini As INI)
        If ini Is Nothing Then
            Return
        End If

        Dim priSez As String = ini.Sezione

        ' This local flag covers both Z_MINIRTU and Z_TWS11 and picks the shared memory, NTP, time
        ' zone and web port defaults; it is computed here from the target and is separate from the
        ' parent's IsMiniRTU.
        Dim isMiniRTU As Boolean = (mParent.Target = TWS.TargetType.Z_MINIRTU OrElse mParent.Target = TWS.TargetType.Z_TWS11)
        ' Bridge-version targets get LAN/WAN ethernet, DHCP DNS, a different default gateway and
        ' DNS subnet, and DHCP2 on by default. The two RT targets, plus R_PASS_S in the reverse
        ' group, also switch the Samba, DNS server and file transfer defaults below.
        Dim targetBridgeVersion As Boolean = (mParent.Target = TWS.TargetType.Z_PASS2S_1 OrElse mParent.Target = TWS.TargetType.Z_TWS4_2 OrElse
                                              mParent.Target = TWS.TargetType.Z_PASS2S_2 OrElse mParent.Target = TWS.TargetType.R_PASS_S OrElse
                                              mParent.Target = TWS.TargetType.Z_TWS4_RT OrElse mParent.Target = TWS.TargetType.Z_PASS2S_RT)
        Dim targetBridgeVersionRT As Boolean = (mParent.Target = TWS.TargetType.Z_TWS4_RT OrElse mParent.Target = TWS.TargetType.Z_PASS2S_RT)
        Dim targetReverseBridgeVersion As Boolean = targetBridgeVersionRT OrElse mParent.Target = TWS.TargetType.R_PASS_S

        ' Switched before any read, so every LeggiChiave below reads from this section; the
        ' caller's section is put back at the end.
        ini.Sezione = sezStraton

        Dim tmpInt, i As Integer

        Dim def_EthernetMode As EthernetModeType = EthernetModeType.Switch
        Dim def_DnsMode As DnsModeType = DnsModeType.Static
        If targetBridgeVersion Then
            def_EthernetMode = EthernetModeType.LanWan
            def_DnsMode = DnsModeType.DHCP
        End If

        ' Enum values are read as integers and checked with Enum.IsDefined, so a number not
        ' declared in the enum falls back to the target default instead of producing an undeclared
        ' enum value. Example: a stored 5 for EthernetMode on a bridge target yields LanWan.
        tmpInt = ini.LeggiChiave(chEthernetMode, CInt(def_EthernetMode))
        If [Enum].IsDefined(GetType(EthernetModeType), tmpInt) Then
            mEthernetMode = CType(tmpInt, EthernetModeType)
        Else
            mEthernetMode = def_EthernetMode
        End If

        tmpInt = ini.LeggiChiave(chDnsMode, CInt(def_DnsMode))
        If [Enum].IsDefined(GetType(DnsModeType), tmpInt) Then
            mDnsMode = CType(tmpInt, DnsModeType)
        Else
            mDnsMode = def_DnsMode
        End If

        mModificaDaDiscovery = ini.LeggiChiave(chModificaDaDiscovery, True)
        mDhcpClient = ini.LeggiChiave(chDhcpClient, False)
        mIpMask = ini.LeggiChiave(chIpMask, "255.255.255.0")
        ' Bridge-version targets default gateway and DNS to a different subnet than the other
        ' targets; a value already in the file wins either way.
        If targetBridgeVersion Then
            mGateway = ini.LeggiChiave(chGateway, "192.168.100.1")
            mDns = ini.LeggiChiave(chDns, "192.168.100.1")
        Else
            mGateway = ini.LeggiChiave(chGateway, "192.168.90.1")
            mDns = ini.LeggiChiave(chDns, "192.168.90.1")
        End If

        mDHCP = ini.LeggiChiave(chDHCP, False)
        mWebRootUser = ini.LeggiChiave(chWebRootUser, "admin")
        mWebRootPassword = ini.LeggiChiave(chWebRootPassword, "admin")
        mWebUser = ini.LeggiChiave(chWebUser, "user")
        mWebPassword = ini.LeggiChiave(chWebPassword, "user")
        mWebUserGuest = ini.LeggiChiave(chWebUserGuest, "guest")
        mWebPasswordGuest = ini.LeggiChiave(chWebPasswordGuest, "guest")
        ' Assigned through the property, so the parent's ModbusSlaveTcpPort is overwritten with
        ' the stored port, or 502 when the key is missing.
        StratonPort = ini.LeggiChiave(chStratonPort, 502)
        mRedundancy = ini.LeggiChiave(chRedundancy, False)
        mRedundancyIp = ini.LeggiChiave(chRedundancyIp, "192.168.90.102")
        mNTP = ini.LeggiChiave(chNTP, True)
        ' Mini targets never read SharedMemorySize, so the field keeps whatever it held; the
        ' getter hides it by returning 4096 when the parent reports IsMiniRTU. The NTP and time
        ' zone defaults differ by family because the two setup.txt layouts describe the time zone
        ' differently.
        If isMiniRTU Then
            mSharedMemoryEnabled = ini.LeggiChiave(chSharedMemoryEnabled, False)
            mPrimaryNTPServer = ini.LeggiChiave(chPrimaryNTPServer, "193.204.114.232")
            mSecondaryNTPServer = ini.LeggiChiave(chSecondaryNTPServer, "193.204.114.233")
            mTimeZone = ini.LeggiChiave(chTimeZone, "1")
        Else
            mSharedMemoryEnabled = ini.LeggiChiave(chSharedMemoryEnabled, True)
            mSharedMemorySize = ini.LeggiChiave(chSharedMemorySize, 4096)
            mPrimaryNTPServer = ini.LeggiChiave(chPrimaryNTPServer, "ntp1.inrim.it")
            mSecondaryNTPServer = ini.LeggiChiave(chSecondaryNTPServer, "ntp2.inrim.it")
            mTimeZone = ini.LeggiChiave(chTimeZone, "24")
        End If
        mNTPSyncFrequency = ini.LeggiChiave(chNTPSyncFrequency, 0)
        mOraLegale = ini.LeggiChiave(chOraLegale, False)
        mFtpUser = ini.LeggiChiave(chFtpUser, "user")
        mFtpPassword = ini.LeggiChiave(chFtpPassword, "123456")
        mPPP = ini.LeggiChiave(chPPP, False)
        ' S6001 and the PASS-family targets listed here default to 2, all others to 3. Values
        ' below 2 are raised to 2 and larger values are kept; the legend of row #19 reads 2 as
        ' modem present and 3 as absent.
        Select Case mParent.Target
            Case TWS.TargetType.Z_PASS2S, TWS.TargetType.S6001, TWS.TargetType.Z_PASS2S_1, TWS.TargetType.Z_PASS2S_2, TWS.TargetType.R_PASS_S, TWS.TargetType.Z_PASS2S_RT
                mModemAvailable = ini.LeggiChiave(chModemAvailable, 2)
            Case Else
                mModemAvailable = ini.LeggiChiave(chModemAvailable, 3)
        End Select
        If mModemAvailable < 2 Then
            mModemAvailable = 2
        End If
        mApnModeManual = ini.LeggiChiave(chApnModeManual, False)
        mGprsApn = ini.LeggiChiave(chGprsApn, "ibox.tim.it")
        mPppAutentication = ini.LeggiChiave(chPppAutentication, 0)
        ' Clamped to 0..3, the four choices listed in row #43 of setup.txt: a stored 7 becomes 3
        ' and a stored -1 becomes 0.
        If mPppAutentication > 3 Then
            mPppAutentication = 3
        End If
        If mPppAutentication < 0 Then
            mPppAutentication = 0
        End If
        mGprsUser = ini.LeggiChiave(chGprsUser, "user")
        mGprsPassword = ini.LeggiChiave(chGprsPassword, "pass")
        ' Assigned to the field rather than through PIN, so the padding and digit check of the
        ' setter are skipped when loading.
        mPIN = ini.LeggiChiave(chPIN, "1234")
        mNetworkRedundancy = ini.LeggiChiave(chNetworkRedundancy, False)

        mNpTestPing = ini.LeggiChiave(chNpTestPing, "8.8.4.4")
        mPingEnabled = ini.LeggiChiave(chPingEnabled, False)
        ' Mini targets get a numeric default address for the ping test and the others a host name;
        ' a stored value wins in both cases.
        If mParent.Target = TWS.TargetType.Z_MINIRTU OrElse mParent.Target = TWS.TargetType.Z_TWS11 Then
            mTestPing = ini.LeggiChiave(chTestPing, "8.8.8.8")
        Else
            mTestPing = ini.LeggiChiave(chTestPing, "www.google.com")
        End If

        mPingTime = ini.LeggiChiave(chPingTime, 60)

        mPingRetry = ini.LeggiChiave(chPingRetry, 6)
        mPingDelayBetweenRetry = ini.LeggiChiave(chPingDelayBetweenRetry, 10)

        ' Assigned to the field, so the 0/1/4 filter of the OperatorMode setter does not apply to
        ' the value read here.
        mOperatorMode = ini.LeggiChiave(chOperatorMode, 0)
        mOperatorName = ini.LeggiChiave(chOperatorName, "22201,I TIM,2")

        ' This local shares its name with the field, hence the Me. qualifier on the assignments. A
        ' missing key yields VpnBox, while a stored number not declared in VpnModeType, such as 1,
        ' yields OpenVpn.
        Dim mVpnMode As Integer = ini.LeggiChiave(chVpnMode, CInt(VpnModeType.VpnBox))
        If [Enum].IsDefined(GetType(VpnModeType), mVpnMode) Then
            Me.mVpnMode = CType(mVpnMode, VpnModeType)
        Else
            Me.mVpnMode = VpnModeType.OpenVpn
        End If
        mVPN = ini.LeggiChiave(chVPN, False)
        mFileCaCert = ini.LeggiChiave(chFileCaCert, String.Empty)
        mFileClientCert = ini.LeggiChiave(chFileClientCert, String.Empty)
        mFileClientKey = ini.LeggiChiave(chFileClientKey, String.Empty)
        mFileAggiuntivo = ini.LeggiChiave(chFileAggiuntivo, String.Empty)


        mVpnBox = ini.LeggiChiave(chVpnBox, False)
        mVpnBoxServer = ini.LeggiChiave(chVpnBoxServer, "192.168.90.1")
        mVpnBoxPassword = ini.LeggiChiave(chVpnBoxPassword, "dratefen")
        'MODIFICATO TAGNAME PREVEDE DI SALVARE NEL TWS.INI IL TIPO DI TARGET
        'CON UN TAGNAME 
        'Compone il tagname di default con il nome abbreviato del target 
        mVpnBoxTagName = ini.LeggiChiave(chVpnBoxTagName, mParent.Target.ToString().ReplaceAll({"_"}, "-").ToLower().ReplaceWith("z-", "z"))

        ' The period is always 1 after loading, whatever VpnBoxPeriod key the file holds.
        mVpnBoxPeriod = 1

        ' LAN/WAN mode forces the second address on and ignores the stored IpAddress2ON key;
        ' WriteToIni then saves True back to the file.
        If mEthernetMode = EthernetModeType.LanWan Then
            mIpAddress2ON = True
        Else
            mIpAddress2ON = ini.LeggiChiave(chIpAddress2ON, False)
        End If
        mIpAddress2 = ini.LeggiChiave(chIpAddress2, "192.168.100.101")
        mIpMask2 = ini.LeggiChiave(chIpMask2, "255.255.255.0")
        If targetBridgeVersion Then
            mDHCP2 = ini.LeggiChiave(chDHCP2, True)
        Else
            mDHCP2 = ini.LeggiChiave(chDHCP2, False)
        End If
        mWatchdog = ini.LeggiChiave(chWatchdog, True)
        mWatchdogTimeout = ini.LeggiChiave(chWatchdogTimeout, 60)

        mLog = ini.LeggiChiave(chLog, False)
        mLogFolderShared = ini.LeggiChiave(chLogFolderShared, True)

        ' The Samba key is read a second time with default False for the RT targets and R_PASS_S,
        ' so the outcome differs from the first read only when the key is missing.
        If targetBridgeVersionRT OrElse targetReverseBridgeVersion Then
            mLogFolderShared = ini.LeggiChiave(chLogFolderShared, False)
        End If

        tmpInt = ini.LeggiChiave(chWebServerProtocol, CInt(WebServerProtocolType.HttpHttps))
        If [Enum].IsDefined(GetType(WebServerProtocolType), tmpInt) Then
            mWebServerProtocol = CType(tmpInt, WebServerProtocolType)
        Else
            mWebServerProtocol = WebServerProtocolType.HttpHttps
        End If

        ' Z_MINIRTU and Z_TWS11 default the web port to 80, all other targets to 8080.
        If isMiniRTU Then
            mWebServerPort = ini.LeggiChiave(chWebServerPort, 80)
        Else
            mWebServerPort = ini.LeggiChiave(chWebServerPort, 8080)
        End If
        mWebServerHttpUserPort = ini.LeggiChiave(chWebServerHttpUserPort, 80)
        mWebServerHttpsPort = ini.LeggiChiave(chWebServerHttpsPort, 443)

        ' IIf returns Object, so CInt unboxes the chosen enum. The same expression supplies the
        ' fallback when the stored integer, for example 7, is not a declared
        ' FileTransferProtocolType.
        tmpInt = ini.LeggiChiave(chFileTransferProtocol, CInt(IIf(targetBridgeVersionRT OrElse targetReverseBridgeVersion, FileTransferProtocolType.Sftp, FileTransferProtocolType.FtpSftp)))
        If [Enum].IsDefined(GetType(FileTransferProtocolType), tmpInt) Then
            mFileTransferProtocol = CType(tmpInt, FileTransferProtocolType)
        Else
            mFileTransferProtocol = CType(CInt(IIf(targetBridgeVersionRT OrElse targetReverseBridgeVersion, FileTransferProtocolType.Sftp, FileTransferProtocolType.FtpSftp)), FileTransferProtocolType)
        End If
        mFtpPort = ini.LeggiChiave(chFtpPort, 21)
        mSftpPort = ini.LeggiChiave(chSftpPort, 22)

        mModbusWritePeriodic = ini.LeggiChiave(chModbusWritePeriodic, False)

        mRouter = ini.LeggiChiave(chRouter, False)
        ' The RT targets and R_PASS_S default the DNS server to off; all others default it to on.
        If targetBridgeVersionRT OrElse targetReverseBridgeVersion Then
            mDnsServer = ini.LeggiChiave(chDnsServer, False)
        Else
            mDnsServer = ini.LeggiChiave(chDnsServer, True)
        End If
        mVpnLanAccess = ini.LeggiChiave(chVpnLanAccess, False)
        mMobileAccess = ini.LeggiChiave(chMobileAccess, False)
        mDhcpServer = ini.LeggiChiave(chDhcpServer, False)
        mDhcpFirstAddress = ini.LeggiChiave(chDhcpFirstAddress, "192.168.90.201")
        mDhcpLastAddress = ini.LeggiChiave(chDhcpLastAddress, "192.168.90.210")
        mDhcpLeaseTime = ini.LeggiChiave(chDhcpLeaseTime, 15)

        ' An undefined stored number, for example 9, is replaced by None.
        Dim tmp As Integer = ini.LeggiChiave(chDDNS_Type, 0)
        If System.Enum.IsDefined(GetType(DdnsType), tmp) Then
            mDDNS_Type = CType(tmp, DdnsType)
        Else
            mDDNS_Type = DdnsType.None
        End If

        mDDNS_Hostname = ini.LeggiChiave(chDDNS_Hostname, String.Empty)
        mDDNS_User = ini.LeggiChiave(chDDNS_User, String.Empty)
        mDDNS_Password = ini.LeggiChiave(chDDNS_Password, String.Empty)


        ' Each forwarding rule reads its own keys while the section is still sezStraton, receiving
        ' its index along with the INI.
        For i = 0 To 4
            mForwardingRule(i).ReadFromIni(ini, i)
        Next

        ' Puts back the caller's section so later reads by the caller are not redirected to
        ' sezStraton.
        ini.Sezione = priSez
    End Sub

    ''' <summary>
    ''' Mirrors ReadFromIni in the same section, saving fields rather than properties except
    ''' StratonPort, which comes from the parent. Keys are written for every target, including
    ''' values a target never reads back, such as SharedMemorySize on mini targets and the period
    ''' that ReadFromIni forces to 1. UpsMode is not saved. A Nothing INI returns at once.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As INI)
        If ini Is Nothing Then
            Return
        End If

        Dim priSez As String = ini.Sezione

        ini.Sezione = sezStraton
        ini.ScriviChiave(chSharedMemoryEnabled, mSharedMemoryEnabled)
        ini.ScriviChiave(chSharedMemorySize, mSharedMemorySize)
        ini.ScriviChiave(chEthernetMode, CInt(mEthernetMode))
        ini.ScriviChiave(chDnsMode, CInt(mDnsMode))
        ini.ScriviChiave(chModificaDaDiscovery, mModificaDaDiscovery)
        ini.ScriviChiave(chDhcpClient, mDhcpClient)
        ini.ScriviChiave(chIpMask, mIpMask)
        ini.ScriviChiave(chGateway, mGateway)
        ini.ScriviChiave(chDns, mDns)
        ini.ScriviChiave(chDHCP, mDHCP)
        ini.ScriviChiave(chWebRootUser, mWebRootUser)
        ini.ScriviChiave(chWebRootPassword, mWebRootPassword)
        ini.ScriviChiave(chWebUser, mWebUser)
        ini.ScriviChiave(chWebPassword, mWebPassword)
        ini.ScriviChiave(chWebUserGuest, mWebUserGuest)
        ini.ScriviChiave(chWebPasswordGuest, mWebPasswordGuest)
        ini.ScriviChiave(chStratonPort, StratonPort)
        ini.ScriviChiave(chRedundancy, mRedundancy)
        ini.ScriviChiave(chRedundancyIp, mRedundancyIp)
        ini.ScriviChiave(chNTP, mNTP)
        ini.ScriviChiave(chPrimaryNTPServer, mPrimaryNTPServer)
        ini.ScriviChiave(chSecondaryNTPServer, mSecondaryNTPServer)
        ini.ScriviChiave(chTimeZone, mTimeZone)
        ini.ScriviChiave(chNTPSyncFrequency, mNTPSyncFrequency)
        ini.ScriviChiave(chOraLegale, mOraLegale)
        ini.ScriviChiave(chFtpUser, mFtpUser)
        ini.ScriviChiave(chFtpPassword, mFtpPassword)
        ini.ScriviChiave(chPPP, mPPP) 'Bug 17555
        ini.ScriviChiave(chModemAvailable, mModemAvailable)
        ini.ScriviChiave(chGprsApn, mGprsApn)
        ini.ScriviChiave(chApnModeManual, mApnModeManual)
        ini.ScriviChiave(chPppAutentication, mPppAutentication)
        ini.ScriviChiave(chGprsUser, mGprsUser)
        ini.ScriviChiave(chGprsPassword, mGprsPassword)
        ini.ScriviChiave(chPIN, mPIN)
        ini.ScriviChiave(chNetworkRedundancy, mNetworkRedundancy)
        ini.ScriviChiave(chNpTestPing, mNpTestPing)
        ini.ScriviChiave(chPingEnabled, mPingEnabled)
        ini.ScriviChiave(chTestPing, mTestPing)
        ini.ScriviChiave(chPingTime, mPingTime)
        ini.ScriviChiave(chPingRetry, mPingRetry)
        ini.ScriviChiave(chPingDelayBetweenRetry, mPingDelayBetweenRetry)
        ini.ScriviChiave(chOperatorMode, mOperatorMode)
        ini.ScriviChiave(chOperatorName, mOperatorName)
        ' This may be the value forced to True by LAN/WAN mode during loading, so the file can
        ' change on the first save after a load.
        ini.ScriviChiave(chIpAddress2ON, mIpAddress2ON)
        ini.ScriviChiave(chIpAddress2, mIpAddress2)
        ini.ScriviChiave(chIpMask2, mIpMask2)
        ini.ScriviChiave(chDHCP2, mDHCP2)
        ini.ScriviChiave(chWatchdog, mWatchdog)
        ini.ScriviChiave(chWatchdogTimeout, mWatchdogTimeout)
        ini.ScriviChiave(chLog, mLog)
        ini.ScriviChiave(chLogFolderShared, mLogFolderShared)

        ini.ScriviChiave(chWebServerProtocol, CInt(mWebServerProtocol))
        ini.ScriviChiave(chWebServerPort, mWebServerPort)
        ini.ScriviChiave(chWebServerHttpUserPort, mWebServerHttpUserPort)
        ini.ScriviChiave(chWebServerHttpsPort, mWebServerHttpsPort)

        ini.ScriviChiave(chFileTransferProtocol, CInt(mFileTransferProtocol))
        ini.ScriviChiave(chFtpPort, mFtpPort)
        ini.ScriviChiave(chSftpPort, mSftpPort)

        ini.ScriviChiave(chModbusWritePeriodic, mModbusWritePeriodic)

        ini.ScriviChiave(chVpnMode, CInt(mVpnMode))
        ini.ScriviChiave(chVPN, mVPN)
        ini.ScriviChiave(chFileCaCert, mFileCaCert)
        ini.ScriviChiave(chFileClientCert, mFileClientCert)
        ini.ScriviChiave(chFileClientKey, mFileClientKey)
        ini.ScriviChiave(chFileAggiuntivo, mFileAggiuntivo)

        ini.ScriviChiave(chVpnBox, mVpnBox)
        ini.ScriviChiave(chVpnBoxServer, mVpnBoxServer)
        ini.ScriviChiave(chVpnBoxPassword, mVpnBoxPassword)
        ini.ScriviChiave(chVpnBoxTagName, mVpnBoxTagName)
        ini.ScriviChiave(chVpnBoxPeriod, mVpnBoxPeriod)

        ini.ScriviChiave(chRouter, mRouter)
        ini.ScriviChiave(chDnsServer, mDnsServer)
        ini.ScriviChiave(chVpnLanAccess, mVpnLanAccess)
        ini.ScriviChiave(chMobileAccess, mMobileAccess)
        ini.ScriviChiave(chDhcpServer, mDhcpServer)
        ini.ScriviChiave(chDhcpFirstAddress, mDhcpFirstAddress)
        ini.ScriviChiave(chDhcpLastAddress, mDhcpLastAddress)
        ini.ScriviChiave(chDhcpLeaseTime, mDhcpLeaseTime)

        ini.ScriviChiave(chDDNS_Type, CInt(mDDNS_Type))
        ini.ScriviChiave(chDDNS_Hostname, mDDNS_Hostname)
        ini.ScriviChiave(chDDNS_User, mDDNS_User)
        ini.ScriviChiave(chDDNS_Password, mDDNS_Password)

        Dim i As Integer
        ' Unlike ReadFromIni no index is passed here; each rule was given its index when the
        ' constructor created it.
        For i = 0 To 4
            mForwardingRule(i).WriteToIni(ini)
        Next

        ' Puts back the caller's section, as ReadFromIni does.
        ini.Sezione = priSez
    End Sub

#End Region

#Region "Setup.txt"

    ''' <summary>
    ''' Builds one setup-file row: the value padded on the right to at least 20 characters, one
    ''' space, the "#nn - label" comment and CRLF. Example: FormatRow("13", "#00 - Revision") gives
    ''' "13", 18 spaces, " #00 - Revision" and CRLF. Longer values are not cut. DecodeTxt recovers
    ''' the value by cutting at the first '#', so a value must not contain '#' to be read back
    ''' whole.
    ''' </summary>
    Public Shared Function FormatRow(ByVal value As String, ByVal comment As String) As String
        Dim row = value.PadRight(20) & " " & comment & vbCrLf
        Return row
    End Function

#Region "Linux"

    ''' <summary>
    ''' XPath paths into the exported Straton.xml, used by Znet2Xml and the shared-memory helpers to
    ''' locate fieldbus, variables, networks, definitions, programs and compiler settings.
    ''' </summary>
    Private Const K5projectFieldbus As String = "K5project/fieldbus"
    ''' <summary>Lista di tutte le variabili del progetto</summary>
    Private Const K5projectVariables As String = "K5project/variables"
    Private Const K5projectNetworks As String = "K5project/networks"
    Private Const K5projectDefinitions As String = "K5project/definitions"
    ''' <summary>Lista di tutti i programmi e funzioni del progetto</summary>
    Private Const K5projectPrograms As String = "K5project/programs"
    Private Const K5projectSettings As String = "K5project/settings"

    ''' <summary>
    ''' Element and attribute names of the shared-memory fieldbus section, nested as K5BusShm2, then
    ''' fieldbusmaster, then fieldbusslave; NAME and DESC are the attributes used to find existing
    ''' nodes.
    ''' </summary>
    Private Const K5BusShm2 As String = "K5BusShm2"
    Private Const K5ID As String = "K5ID"

    Private Const FIELDBUS_MASTER As String = "fieldbusmaster"
    Private Const FIELDBUS_SLAVE As String = "fieldbusslave"

    Private Const ZNET_SHM As String = "ZNET_SHM"
    Private Const ATTRIBUTE_NAME As String = "NAME"
    Private Const ATTRIBUTE_DESC As String = "DESC"
    Private Const S7_VARIABLES As String = "S7_VARIABLES"

    ''' <summary>
    ''' Revision written as row #00 of both setup.txt layouts.
    ''' </summary>
    Private mLinuxSetupTxtVersion As String = "13"
    Public Property LinuxSetupTxtVersion() As String
        Get
            Return mLinuxSetupTxtVersion
        End Get
        Set(ByVal value As String)
            mLinuxSetupTxtVersion = value
        End Set
    End Property

#End Region 'Linux

#Region "SetupTxt"

    ''' <summary>
    ''' Chooses the layout by the parent's IsMiniRTU: the mini layout carries analog and digital I/O
    ''' parameters, the Linux layout carries network, VPN, modem and serial settings. Row numbers in
    ''' the two layouts do not match, so the same setting sits at different positions depending on
    ''' the branch.
    ''' </summary>
    Public ReadOnly Property SetupTxt() As String
        Get
            If mParent.IsMiniRTU Then
                Return getMiniRTUSetupTxt()
            Else
                Return getLinuxSetupTxt()
            End If
        End Get
    End Property

    ''' <summary>
    ''' Writes rows #00 to #37 in a fixed order. DecodeTxt returns values by position, so inserting
    ''' or removing a row shifts every later value. Rows #06 to #18 come from the module in
    ''' ModuloRTU1, cast to miniRTU for Z_MINIRTU and to Tws11 for every other mini target.
    ''' </summary>
    Private Function getMiniRTUSetupTxt() As String
        Dim output As String = String.Empty
        output &= FormatRow(LinuxSetupTxtVersion, "#00 - Revision")
        output &= FormatRow(IIf(mDhcpClient, "1", "0").ToString(), "#01 - DHCP disabled(0)/enabled(1)")
        output &= FormatRow(IpAddress, "#02 - IP address")
        output &= FormatRow(mIpMask, "#03 - MASK")
        output &= FormatRow(mGateway, "#04 - GATEWAY")
        output &= FormatRow(mDns, "#05 - DNS")
        If mParent.Target = TWS.TargetType.Z_MINIRTU Then
            ' DirectCast throws InvalidCastException if ModuloRTU1 is not a miniRTU; the Else
            ' branch likewise requires a Tws11.
            Dim miniRTU As Moduli.miniRTU = DirectCast(mParent.ModuloRTU1, Moduli.miniRTU)
            output &= FormatRow(miniRTU.SampleTime.ToString(), "#06 - ANx sample time (ms)")
            ' Index 0 is input AN1 and index 1 is AN2 in every array read below; booleans are
            ' written as "1" or "0".
            output &= FormatRow(IIf(miniRTU.AI_TypeVoltage(0), "1", "0").ToString(), "#07 - AN1 input type voltage(1)/current(0)")
            output &= FormatRow(miniRTU.SamplesToAverage(0).ToString(), "#08 - AN1 Samples to average")
            output &= FormatRow(miniRTU.BeginScale(0).ToString(), "#09 - AN1 begin scale (uA/mV)")
            output &= FormatRow(miniRTU.EndScale(0).ToString(), "#10 - AN1 end scale (uA/mV)")
            output &= FormatRow(miniRTU.BeginScaleEng(0).ToString(), "#11 - AN1 eng begin scale")
            output &= FormatRow(miniRTU.EndScaleEng(0).ToString(), "#12 - AN1 eng end scale")
            output &= FormatRow(IIf(miniRTU.AI_TypeVoltage(1), "1", "0").ToString(), "#13 - AN2 input type voltage(1)/current(0)")
            output &= FormatRow(miniRTU.SamplesToAverage(1).ToString(), "#14 - AN2 Samples to average")
            output &= FormatRow(miniRTU.BeginScale(1).ToString(), "#15 - AN2 begin scale (uA/mV)")
            output &= FormatRow(miniRTU.EndScale(1).ToString(), "#16 - AN2 end scale (uA/mV)")
            output &= FormatRow(miniRTU.BeginScaleEng(1).ToString(), "#17 - AN2 eng begin scale")
            output &= FormatRow(miniRTU.EndScaleEng(1).ToString(), "#18 - AN2 eng end scale")
            miniRTU = Nothing
        Else
            Dim tws As Moduli.Tws11 = DirectCast(mParent.ModuloRTU1, Moduli.Tws11)
            output &= FormatRow(tws.SampleTime.ToString(), "#06 - ANx sample time (ms)")
            output &= FormatRow(IIf(tws.AI_TypeVoltage(0), "1", "0").ToString(), "#07 - AN1 input type voltage(1)/current(0)")
            output &= FormatRow(tws.SamplesToAverage(0).ToString(), "#08 - AN1 Samples to average")
            output &= FormatRow(tws.BeginScale(0).ToString(), "#09 - AN1 begin scale (uA/mV)")
            output &= FormatRow(tws.EndScale(0).ToString(), "#10 - AN1 end scale (uA/mV)")
            output &= FormatRow(tws.BeginScaleEng(0).ToString(), "#11 - AN1 eng begin scale")
            output &= FormatRow(tws.EndScaleEng(0).ToString(), "#12 - AN1 eng end scale")
            output &= FormatRow(IIf(tws.AI_TypeVoltage(1), "1", "0").ToString(), "#13 - AN2 input type voltage(1)/current(0)")
            output &= FormatRow(tws.SamplesToAverage(1).ToString(), "#14 - AN2 Samples to average")
            output &= FormatRow(tws.BeginScale(1).ToString(), "#15 - AN2 begin scale (uA/mV)")
            output &= FormatRow(tws.EndScale(1).ToString(), "#16 - AN2 end scale (uA/mV)")
            output &= FormatRow(tws.BeginScaleEng(1).ToString(), "#17 - AN2 eng begin scale")
            output &= FormatRow(tws.EndScaleEng(1).ToString(), "#18 - AN2 eng end scale")
            tws = Nothing
        End If
        output &= FormatRow(mWebServerPort.ToString(), "#19 - Web Server Port")
        output &= FormatRow(mWebRootUser, "#20 - WEB ROOT USER")
        output &= FormatRow(mWebRootPassword, "#21 - WEB PSW")
        output &= FormatRow(IIf(mNTP, "1", "0").ToString(), "#22 - NTP ON(1)/OFF(0)")
        output &= FormatRow(mNTPSyncFrequency.ToString(), "#23 - NTP every DAY(0)/WEEK(1)/MONTH(2)/YEAR(3)")
        output &= FormatRow(mPrimaryNTPServer, "#24 - Primary NTP Server")
        output &= FormatRow(mSecondaryNTPServer, "#25 - Secondary NTP Server")
        output &= FormatRow(IIf(mOraLegale, "1", "0").ToString(), "#26 - DST disabled(0)/enabled(1)")
        output &= FormatRow(mTimeZone.ToString(), "#27 - Time Zone - GMT offset (-12 - 12)")

        output &= FormatRow(IIf(mPingEnabled, "1", "0").ToString(), "#28 - PPP ping disabled(0)/enabled(1)")
        output &= FormatRow(mTestPing, "#29 - PPP ping server address")
        output &= FormatRow(mPingTime.ToString(), "#30 - PPP ping connection time (s)")
        output &= FormatRow(mPingRetry.ToString(), "#31 - PPP ping nr. retry")
        output &= FormatRow(mPingDelayBetweenRetry.ToString(), "#32 - PPP ping connection delay between retry (s)")

        ' Only Z_MINIRTU has digital input settings here; other mini targets get fixed rows: NPN
        ' type and a filter time of 1 for each of the four inputs.
        If mParent.Target = TWS.TargetType.Z_MINIRTU Then
            Dim miniRTU As Moduli.miniRTU = DirectCast(mParent.ModuloRTU1, Moduli.miniRTU)
            output &= FormatRow(IIf(miniRTU.DI_TypePNP, "1", "0").ToString(), "#33 - Digital Input type NPN(0)/PNP(1)")
            output &= FormatRow(miniRTU.FilterDI(0).ToString(), "#34 - Digital input 1 filter time (ms)")
            output &= FormatRow(miniRTU.FilterDI(1).ToString(), "#35 - Digital input 1 filter time (ms)")
            output &= FormatRow(miniRTU.FilterDI(2).ToString(), "#36 - Digital input 1 filter time (ms)")
            output &= FormatRow(miniRTU.FilterDI(3).ToString(), "#37 - Digital input 1 filter time (ms)")
            miniRTU = Nothing
        Else
            output &= FormatRow("0", "#33 - Digital Input type NPN(0)/PNP(1)")
            output &= FormatRow("1", "#34 - Digital input 1 filter time (ms)")
            output &= FormatRow("1", "#35 - Digital input 1 filter time (ms)")
            output &= FormatRow("1", "#36 - Digital input 1 filter time (ms)")
            output &= FormatRow("1", "#37 - Digital input 1 filter time (ms)")
        End If

        Return output
    End Function

    ''' <summary>
    ''' Writes rows #00 to #59 in a fixed order, plus #60 for R_PASS_S and RT targets. Several rows
    ''' are constants with no setting behind them: CAN baud rate, license key, VPN server and VPN
    ''' port.
    ''' </summary>
    Private Function getLinuxSetupTxt() As String
        Dim output As String = String.Empty
        output &= FormatRow(LinuxSetupTxtVersion, "#00 - Revision")
        output &= FormatRow(IpAddress, "#01 - IP address")
        output &= FormatRow(mIpMask, "#02 - MASK")
        output &= FormatRow(mGateway, "#03 - GATEWAY")

        output &= FormatRow(mDns, "#04 - DNS")
        output &= FormatRow(mWebRootUser, "#05 - WEB ROOT USER")
        output &= FormatRow(mWebRootPassword, "#06 - WEB PSW")

        output &= FormatRow("4", "#07 - CAN BAUD RATE")

        output &= FormatRow(StratonPort.ToString(), "#08 - STRATON PORT")
        output &= FormatRow(IIf(mRedundancy, "1", "0").ToString(), "#09 - STRATON REDUNDANCY ON(1)/OFF(0)")
        output &= FormatRow(mRedundancyIp, "#10 - STRATON REDUDANCY IP")

        output &= FormatRow("1122334455667788", "#11 - LICENSE KEY")

        output &= FormatRow(IIf(mNTP, "1", "0").ToString(), "#12 - NTP ON(1)/OFF(0)")
        output &= FormatRow(mPrimaryNTPServer, "#13 - Primary NTP Server")
        output &= FormatRow(mSecondaryNTPServer, "#14 - Secondary NTP Server")
        output &= FormatRow(mTimeZone.ToString(), "#15 - Time Zone")

        output &= FormatRow(mFtpUser, "#16 - FTP USER")
        output &= FormatRow(mFtpPassword, "#17 - FTP PSW")
        output &= FormatRow(IIf(mPPP, "1", "0").ToString(), "#18 - PPP ON(1)/OFF(0)")

        ' mModemAvailable value (2 or 3) is written into setup.txt file as is
        output &= FormatRow(mModemAvailable.ToString(), "#19 - Modem Available (2: Yes, 3: No)")

        output &= FormatRow(mGprsApn, "#20 - GPRS APN")
        output &= FormatRow(mGprsUser, "#21 - GPRS USER")
        output &= FormatRow(mGprsPassword, "#22 - GPRS PSW")

        output &= FormatRow(IIf(mVPN, "1", "0").ToString(), "#23 - VPN ON(1)/OFF(0)")
        output &= FormatRow("192.168.90.1", "#24 - VPN Server") ' fisso
        output &= FormatRow("1194", "#25 - VPN Port") ' fisso

        output &= FormatRow(IIf(mIpAddress2ON, "1", "0").ToString(), "#26 - IP address 2 ON(1)/OFF(0)")
        output &= FormatRow(mIpAddress2, "#27 - IP address 2")
        output &= FormatRow(mIpMask2, "#28 - MASK 2")

        output &= FormatRow(IIf(mWatchdog, "1", "0").ToString(), "#29 - Watchdog ON(1)/OFF(0)")
        output &= FormatRow(mWatchdogTimeout.ToString(), "#30 - Watchdog Timeout")
        output &= FormatRow(IIf(mLog, "1", "0").ToString(), "#31 - Log ON(1)/OFF(0)")
        output &= FormatRow(mPIN, "#32 - PIN")
        output &= FormatRow(mWebServerPort.ToString(), "#33 - Web Server Port")

        output &= FormatRow(IIf(mNetworkRedundancy, "1", "0").ToString(), "#34 - Network Redundancy ON(1)/OFF(0)")
        output &= FormatRow(mNpTestPing, "#35 - Ping Address")

        '0=vpn OPENVPN 2=vpn Box
        output &= FormatRow(IIf(mVpnMode = VpnModeType.OpenVpn, "0", "2").ToString(), "#36 - VPN Mode (0: Client, 1: Server, 2: VPN Box)")
        output &= FormatRow(IIf(mVpnBox, "1", "0").ToString(), "#37 - VPNBox ON(1)/OFF(0)")
        output &= FormatRow(mVpnBoxServer, "#38 - VPNBox Server")
        output &= FormatRow(mVpnBoxPassword, "#39 - VPNBox PSW")
        output &= FormatRow(mVpnBoxTagName, "#40 - VPNBox Device Name")
        output &= FormatRow(mVpnBoxPeriod.ToString(), "#41 - VPNBox Period")
        ' Row #42 repeats mTestPing, the same host whose default ReadFromIni chooses by target
        ' family.
        output &= FormatRow(mTestPing, "#42 - GPRS Monitor Host")
        output &= FormatRow(mPppAutentication.ToString(), "#43 - PPP Authentication (0:None,1:CHAP/PAP,2:CHAP,3:PAP")

        output &= FormatRow(IIf(mLogFolderShared, "1", "0").ToString(), "#44 - Samba ON(1)/OFF(0)")
        output &= FormatRow(IIf(mDHCP, "1", "0").ToString(), "#45 - DHCP 1 ON(1)/OFF(0)")
        output &= FormatRow(IIf(mDHCP2, "1", "0").ToString(), "#46 - DHCP 2 ON(1)/OFF(0)")

        output &= FormatRow(IIf(mModificaDaDiscovery, "1", "0").ToString(), "#47 - Discovery IP conf ON(1)/OFF(0)")
        output &= FormatRow(IIf(mEthernetMode = EthernetModeType.LanWan, "1", "0").ToString(), "#48 - Ethernet Mode (0:Switch,1:LAN/WAN)")
        output &= FormatRow(IIf(mDnsMode = DnsModeType.DHCP, "1", "0").ToString(), "#49 - DNS Mode (0:Static,1:DHCP)")
        ' The COM1 mode comes from the parent's first serial line. hasMbus only changes the legend
        ' of value 2; the value written still depends only on modeCom1.
        Dim modeCom1 As TWS.ModeSerialTWS = mParent.Serials(0).Mode
        Dim hasMbus As TWS.MbusModeType = mParent.hasMbus
        Dim modeCom1Text As String = "#50 - COM1 Mode (0:RS485, 1:RS232, 2:USB)"
        If TWS.MbusModeType.YES = hasMbus Or TWS.MbusModeType.YESBYSWITCH = hasMbus Then
            modeCom1Text = "#50 - COM1 Mode (0:RS485, 1:RS232, 2:MBUS)"
        End If

        ' Only RS485, RS232 and USB write row #50; with any other mode the row is missing and
        ' every later row moves up one position.
        If TWS.ModeSerialTWS.RS485 = modeCom1 Then
            output &= FormatRow("0", modeCom1Text)
        End If
        If TWS.ModeSerialTWS.RS232 = modeCom1 Then
            output &= FormatRow("1", modeCom1Text)
        End If
        If TWS.ModeSerialTWS.USB = modeCom1 Then
            output &= FormatRow("2", modeCom1Text)
        End If
        output &= FormatRow(IIf(mApnModeManual, "1", "0").ToString(), "#51 - APN Mode (0:Auto, 1:Manual)")

        ' Enum integers are written directly, so the legends of rows #52 and #55 must stay in step
        ' with the enum declarations.
        output &= FormatRow(CInt(mWebServerProtocol).ToString(), "#52 - Web Server Protocol (0=HTTP/HTTPS,1=HTTPS,2=HTTP)")
        output &= FormatRow(mWebServerHttpUserPort.ToString(), "#53 - Web Server User Port")
        output &= FormatRow(mWebServerHttpsPort.ToString(), "#54 - Web Server HTTPS Port")

        output &= FormatRow(CInt(mFileTransferProtocol).ToString(), "#55 - File Transfer Protocol (0=FTP/SFTP,1=SFTP,2=FTP)")
        output &= FormatRow(mFtpPort.ToString(), "#56 - FTP Port")
        output &= FormatRow(mSftpPort.ToString(), "#57 - SFTP Port")

        output &= FormatRow(mOperatorMode.ToString(), "#58 - Operator Selection Mode (0:Auto,1:Manual,4:Manual/Auto)")
        output &= FormatRow(mOperatorName, "#59 - Operator Selection Operator (0:GSM ,2:UTRAN)")

        ' the following line is added only if the target is an R-PASS-S or an (R-)PASS-S-RT
        If mParent.Target = TWS.TargetType.R_PASS_S OrElse mParent.IsRT Then
            ' Row #60 is only appended here, so for other targets the file ends at row #59.
            output &= FormatRow(mUPS_Mode.ToString(), "#60- UPS Mode (0:OFF,1:Shutdown immediately,2:Shutdown on low power)")
        End If

        Return output
    End Function

    ''' <summary>Legge un file di setup e restituisce i valori delle righe, senza commenti</summary>
    Public Shared Function DecodeTxt(ByVal file As String) As List(Of String)
        Dim output As New List(Of String)()
        ' Rows are split on CRLF, CR or LF, so line endings of any kind parse. Blank or whitespace
        ' rows are skipped, so a returned index equals the row number only when no blank rows
        ' precede it. A row that holds only a comment yields an empty string. Example: "13"
        ' followed by spaces and "#00 - Revision" yields "13".
        Dim content As String = FileUtils.ReadFromFile(file)
        Dim separators As String() = New String() {vbCrLf, vbCr, vbLf}
        Dim rows As String() = content.Split(separators, StringSplitOptions.None)
        Dim i As Integer
        Dim commentChar As Char = "#"c
        For i = 0 To rows.Length - 1
            If Not StringExtensions.IsEmptyOrWhiteSpace(rows(i)) Then
                Dim pos As Integer = rows(i).IndexOf(commentChar)
                If pos = -1 Then
                    output.Add(rows(i).Trim())
                Else
                    output.Add(StringExtensions.Left(rows(i), pos).Trim())
                End If
            End If
        Next
        Return output
    End Function

#End Region 'SetupTxt

#Region "SetupUserTxt"

    ''' <summary>setupUser.txt</summary>
    Public ReadOnly Property SetupUserTxt() As String
        Get
            ' Writes rows #00 to #04: the revision, then the user and guest web credentials.
            Dim output As String = String.Empty
            output &= FormatRow(SetupUserTxtVersion, "#00 - Revision")
            output &= FormatRow(mWebUser, "#01 - WEB USER")
            output &= FormatRow(mWebPassword, "#02 - WEB PSW")
            output &= FormatRow(mWebUserGuest, "#03 - WEB USER GUEST")
            output &= FormatRow(mWebPasswordGuest, "#04 - WEB PSW GUEST")
            Return output
        End Get
    End Property

#End Region 'SetupUserTxt

#Region "mobile_router.txt"

    ''' <summary>
    ''' Rows #00 to #05 hold the DNS and DHCP server settings; each of the five forwarding rules
    ''' then takes five rows in a row, so rule n (1-based) covers #(5n+1) to #(5n+5): rule 1 is #06
    ''' to #10 and rule 5 is #26 to #30. The fixed rows carry on at #31.
    ''' </summary>
    Public ReadOnly Property Mobile_RouterTxt() As String
        Get
            Dim output As String = String.Empty
            output &= FormatRow(MobileRouterTxtVersion, "#00 - Revision")
            output &= FormatRow(IIf(mDnsServer, "1", "0").ToString(), "#01 - DNS Server enable ON(1)/OFF(0)")
            output &= FormatRow(IIf(mDhcpServer, "1", "0").ToString(), "#02 - DHCP Server enable ON(1)/OFF(0)")
            output &= FormatRow(mDhcpFirstAddress, "#03 - DHCP First Address")
            output &= FormatRow(mDhcpLastAddress, "#04 - DHCP Last Address")
            output &= FormatRow(mDhcpLeaseTime.ToString(), "#05 - DHCP Lease Time (min)")
            Dim i, j As Integer
            j = 6
            For i = 0 To 4
                ' j.ToString("00") keeps two-digit row numbers such as #06 and #10.
                output &= FormatRow(CInt(Me.ForwardingRule(i).Protocol).ToString(), "#" & j.ToString("00") & " - Port Forwarding Rule " & (i + 1).ToString() & ": Protocol (0:TCP/UDP, 1:TCP, 2:UDP)")
                j = j + 1
                ' Dest Address is always written empty; only the ports, protocol and redirect
                ' address come from the rule.
                output &= FormatRow(String.Empty, "#" & j.ToString("00") & " - Port Forwarding Rule " & (i + 1).ToString() & ": Dest Address")
                j = j + 1

                Dim port As String
                ' A port of 0 means unset and is written as an empty value rather than "0".
                If (Me.ForwardingRule(i).ExternalPort = 0) Then
                    port = String.Empty
                Else
                    port = Me.ForwardingRule(i).ExternalPort.ToString()
                End If
                output &= FormatRow(port, "#" & j.ToString("00") & " - Port Forwarding Rule " & (i + 1).ToString() & ": Dest Port")
                j = j + 1
                output &= FormatRow(Me.ForwardingRule(i).ServerIpAddress, "#" & j.ToString("00") & " - Port Forwarding Rule " & (i + 1).ToString() & ": Redir Address")
                j = j + 1
                If (Me.ForwardingRule(i).InternalPort = 0) Then
                    port = String.Empty
                Else
                    port = Me.ForwardingRule(i).InternalPort.ToString()
                End If
                output &= FormatRow(port, "#" & j.ToString("00") & " - Port Forwarding Rule " & (i + 1).ToString() & ": Redir Port")
                j = j + 1
            Next
            ' Fixed rows continue at #31 because the forwarding loop ends with j at 31.
            output &= FormatRow(IIf(mRouter, "1", "0").ToString(), "#31 - Router enable ON(1)/OFF(0)")
            output &= FormatRow(IIf(mVpnLanAccess, "1", "0").ToString(), "#32 - VPN LAN Access enable ON(1)/OFF(0)")
            output &= FormatRow(IIf(mMobileAccess, "1", "0").ToString(), "#33 - Mobile Access enable ON(1)/OFF(0)")
            'Added because of B16937
            output &= FormatRow("0", "#34 - Ethernet Bandwidth Limitation (0: no limit, 1/10/20)")
            Return output
        End Get
    End Property

    ''' <summary>
    ''' Writes five rows numbered with one digit, #0 to #4, unlike the two-digit style of the other
    ''' files; the DDNS type is written as its integer.
    ''' </summary>
    Public ReadOnly Property DdnsConfTxt() As String
        Get
            Dim output As String = String.Empty
            output &= FormatRow(DdnsConfTxtVersion, "#0 - Revision")
            output &= FormatRow(CInt(mDDNS_Type).ToString(), "#1 - Type (0:None, 1:dyndns.it, 2:dyndns.org, 3:no-ip.com)")
            output &= FormatRow(mDDNS_Hostname, "#2 - Hostname")
            output &= FormatRow(mDDNS_User, "#3 - Username")
            output &= FormatRow(mDDNS_Password, "#4 - Password")
            Return output
        End Get
    End Property

#End Region 'mobile_router.txt

#End Region ' "setup.txt"

#Region "Straton"

#Region "EmptyProject"

    ''' <summary>
    ''' Straton workspace file beside the project subfolder, named after the project;
    ''' CopyEmptyProject creates it from the template and DeleteProject removes it.
    ''' </summary>
    Public ReadOnly Property FileW5L() As String
        Get
            Return mParent.CartellaProgetto & mParent.NomeProgetto & ".w5l"
        End Get
    End Property

    ''' <summary>
    ''' Only step is rewriting the CTSEG line of appli.CPO in the project subfolder; if the
    ''' subfolder or the file does not exist yet nothing happens.
    ''' </summary>
    Public Sub PreCompilationSettings()
        setComplexVarSettingOnCPO()
    End Sub

    Public Sub PostCompilationSettings()
    End Sub

    ''' <summary>
    ''' Creates the project subfolder from the template only when it is missing, so an existing
    ''' project keeps its files; the remaining steps run on every call. A saved appli.xml in the
    ''' project folder is rewritten by checkAppliFolderTelecontrollo and then copied over the
    ''' subfolder's copy, ICD files are moved in, and the .w5l file is generated once.
    ''' </summary>
    Public Sub CopyEmptyProject()
        ' Ends with the directory separator so file names can be appended directly.
        Dim projectName = mParent.CartellaProgetto & mParent.NomeProgetto & Path.DirectorySeparatorChar
        Dim projectNameExists As Boolean = Directory.Exists(projectName)
        If Not projectNameExists Then
            Directory.CreateDirectory(projectName)
            FileUtils.DeepCopy(StratonFolder, projectName)
        End If

        'modificato per consentire la modifica all'interno della copia
        'if the file does not contain z-net variables, a new xml file will be taken
        'if it does exist the previus one with z-net variables will be saved
        Dim backupDestFile As String = projectName & FILE_APPLI_XML
        Dim backupFromFile As String = mParent.CartellaProgetto & StratonProperties.FILE_APPLI_XML
        If File.Exists(backupFromFile) Then
            checkAppliFolderTelecontrollo(backupFromFile)
            ' Overwrites the subfolder's appli.xml with the backup that
            ' checkAppliFolderTelecontrollo has just rewritten in place, so the telecontrol folder
            ' follows the current option.
            File.Copy(backupFromFile, backupDestFile, True)
        End If

        'fine modifca

        'Moves all ICD files into the straton project folder
        For Each icdFile As String In Directory.GetFiles(mParent.CartellaProgetto, EXT_ICD)
            ' File.Move fails if the subfolder already holds an ICD file of the same name;
            ' DeleteProject copies these files back to the project folder.
            File.Move(icdFile, projectName & Path.GetFileName(icdFile))
        Next

        'Writes the straton configuration file
        If Not File.Exists(FileW5L) Then
            ' String.Replace changes every occurrence of "stratonproject" in the template text,
            ' not only the first.
            FileUtils.WriteToFile(FileUtils.ReadFromFile(StratonFolder & "stratonproject.w5l").Replace("stratonproject", mParent.NomeProgetto), FileW5L, True)
        End If

        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonEmptyProjectCopied)
        mParent.Log.Flush()
    End Sub

    Public Sub DeleteProject()
        'the straton project folder
        Dim projectFolder = mParent.CartellaProgetto & mParent.NomeProgetto & "\"
        ' Before deleting the subfolder, its appli.xml and ICD files are copied back to the
        ' project folder with overwrite, so the next CopyEmptyProject can restore them. The path
        ' uses a literal backslash where CopyEmptyProject uses Path.DirectorySeparatorChar; on
        ' Windows both name the same folder.
        If Directory.Exists(projectFolder) Then
            'the straton project backup file
            Dim backupFromFile = projectFolder & StratonProperties.FILE_APPLI_XML
            If File.Exists(backupFromFile) Then
                'the straton file kept in zocds target folder
                Dim backupDestFile = mParent.CartellaProgetto & StratonProperties.FILE_APPLI_XML
                'copies the straton project backup file to zocds target folder
                File.Copy(backupFromFile, backupDestFile, True)
            End If

            'Copies the icd files out of the straton project folder
            For Each icdFile As String In Directory.GetFiles(projectFolder, StratonProperties.EXT_ICD)
                'the straton file kept in zocds target folder
                Dim icdDestFile = mParent.CartellaProgetto & Path.GetFileName(icdFile)
                'copies the straton project icd file to zocds target folder
                File.Copy(icdFile, icdDestFile, True)
            Next

            'delete the straton project folder
            Directory.Delete(projectFolder, True)
        End If

        'delete the straton configuration file
        If File.Exists(FileW5L) Then
            ' The .w5l file is deleted even when the subfolder did not exist.
            File.Delete(FileW5L)
        End If

        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonProjectDeleted)
        mParent.Log.Flush()
    End Sub

#End Region ' "EmptyProject"

    ''' <summary>
    ''' Zips the whole project subfolder, all files and subfolders, into StratonBackup under a name
    ''' made from the current time, so each call creates a new archive. The time uses dots between
    ''' hour, minute and second because ':' is not allowed in Windows file names.
    ''' </summary>
    Public Sub BackupProject()
        Dim projectFolder As String = mParent.CartellaProgetto & mParent.NomeProgetto & "\"
        Dim StratonBackupFold = mParent.CartellaProgetto & "StratonBackup\"
        If Not Directory.Exists(StratonBackupFold) Then
            Directory.CreateDirectory(StratonBackupFold)
        End If

        Dim zipFile As C1ZipFile = New C1ZipFile(StratonBackupFold & Now.ToString("yyyy-MM-dd HH.mm.ss") & ".zip", True)
        Try
            zipFile.CompressionLevel = CompressionLevelEnum.BestCompression
            zipFile.Entries.AddFolder(projectFolder, "*.*", True)
        Finally
            ' Finally closes the archive even when adding the folder throws.
            zipFile.Close()
        End Try
        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonProjectBackup)
        mParent.Log.Flush()
    End Sub

    ''' <summary>
    ''' Runs only when the name of the Straton install folder matches "STRATON
    ''' &lt;major&gt;.&lt;rest&gt;" with a major of 11 or more; the regex excludes 10 and single
    ''' digits, so "STRATON 12.3" matches and "STRATON 10.2" or "STRATON 9.1" do not. It then runs
    ''' K5B.exe with PRJTOUTF8 on the project subfolder and can strip byte order marks from the
    ''' subfolder's appli.EQV.
    ''' </summary>
    Public Sub ConvertStratonProjectFolderToUTF8(Optional ByVal remBOM As Boolean = False)

        Dim versioneStraton As Match = Regex.Match(New System.IO.DirectoryInfo(Config.PathStraton).Name, "STRATON (1[1-9]|[2-9]\d|[1-9]\d{2,})\.[A-Z0-9.]+")

        'Modificato da certificazione REV.38307
        If versioneStraton.Success Then
            Dim line As String = """PRJTOUTF8 """

            mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonProjectUTF8BeginConversion)
            Dim progetto As String = """" & mParent.CartellaProgetto & mParent.NomeProgetto & """"
            Dim eseguibile As String = Config.PathStraton & Path.DirectorySeparatorChar & "K5B.exe"
            Dim paramConvProj As String = line & " " & progetto
            Dim convProj As Process = System.Diagnostics.Process.Start(New ProcessStartInfo() With {.FileName = eseguibile, .Arguments = paramConvProj, .WindowStyle = ProcessWindowStyle.Hidden})

            ' Polls HasExited every 10 ms instead of calling WaitForExit; the calling thread
            ' blocks until the tool exits, with no timeout.
            Do
                Thread.Sleep(10)
            Loop While convProj.HasExited = False

            mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonProjectUTF8Converted)
            mParent.Log.Flush()

            If remBOM = True Then
                'add system.io.file and rimuove byte order mark
                Dim fileEQV = mParent.CartellaProgetto & mParent.NomeProgetto & Path.DirectorySeparatorChar & FILE_APPLI_EQV
                ' Runs only after the conversion process has exited, so the file is read after
                ' K5B.exe has written it.
                RemoveBOM(fileEQV)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Exports the project as Straton.xml in the project folder, the file Znet2Xml reads, and
    ''' blocks until K5B.exe exits.
    ''' </summary>
    Public Sub ExportStratonXml()
        Dim xmlFile As String = """" & mParent.CartellaProgetto & "Straton.xml" & """"
        Dim progetto As String = """" & mParent.CartellaProgetto & mParent.NomeProgetto & """"
        Dim eseguibile = Config.PathStraton & Path.DirectorySeparatorChar & "K5B.exe"
        Dim paramExportXml As String = "X " & progetto & " K5XML " & xmlFile
        Dim exportXml As Process = System.Diagnostics.Process.Start(New ProcessStartInfo() With {.FileName = eseguibile, .Arguments = paramExportXml, .WindowStyle = ProcessWindowStyle.Hidden})

        Do
            Thread.Sleep(10)
        Loop While exportXml.HasExited = False
        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonProjectExported)
        mParent.Log.Flush()
    End Sub

    ''' <summary>
    ''' Builds the project with K5B.exe and decides success by searching the captured output for the
    ''' English or Italian error banner; the exit code is not consulted, so an output without either
    ''' banner, even an empty one, counts as success.
    ''' </summary>
    Public Function BuildStraton() As Boolean

        Dim progetto As String = """" & mParent.CartellaProgetto & mParent.NomeProgetto & """"
        Dim eseguibile = Config.PathStraton & Path.DirectorySeparatorChar & "K5B.exe"
        Dim paramBuild As String = "Build " & progetto
        ' UseShellExecute must be False for RedirectStandardOutput to work; the tool output is
        ' read to its end before waiting for the tool to exit.
        Dim build As Process = System.Diagnostics.Process.Start(New ProcessStartInfo() With {.FileName = eseguibile, .Arguments = paramBuild, .WindowStyle = ProcessWindowStyle.Hidden, .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim buildReport As Boolean = False

        ' Reading the whole output before polling keeps the redirected pipe from filling up and
        ' stalling the tool.
        Dim output As String = build.StandardOutput.ReadToEnd()

        Do
            Thread.Sleep(10)
        Loop While build.HasExited = False
        mParent.Log.WriteInfo(output)

        ' Example: output containing "Errore(i) rilevati" makes the result False and logs the
        ' failure message.
        buildReport = Not (output.Contains("Error(s) detected") OrElse output.Contains("Errore(i) rilevati"))

        If buildReport Then
            mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonProjectBuilded)
        Else
            mParent.Log.WriteError(TestiNs.TestiLoc.Common.StratonProjectNoBuilded)
        End If

        mParent.Log.Flush()

        Return buildReport
    End Function

    ''' <summary>
    ''' Rewrites one CTSEG line of appli.CPO to "CTSEG=ON" or "CTSEG=OFF" from the
    ''' ComplexVarSeparateSegment option. Lines whose upper-cased text already equals the target
    ''' line are skipped, and the first other line containing CTSEG in any case is replaced.
    ''' Example: option on and line "ctseg=off" gives "CTSEG=ON". If no line mentions CTSEG the file
    ''' is written back unchanged.
    ''' </summary>
    Private Sub setComplexVarSettingOnCPO()
        '[aggiunto passaggio per impostazione variabili complesse 1 singolo segmento in appli.cpo]
        Dim fileActE As String = mParent.CartellaProgetto & mParent.NomeProgetto & Path.DirectorySeparatorChar & FILE_APPLI_CPO
        'Modificato da certificazione REV.38307
        If File.Exists(fileActE) Then
            '[in caso di versione di straton maggiore di 12 e variabili complesse impostate a 1 segmento]
            Try
                ' Works through a copy named by Config.TEMP_INI_FILE in the project folder: the
                ' copy is read and deleted, then the edited lines are written to the same name,
                ' copied over appli.CPO and deleted again.
                Dim tempInitName As String = mParent.CartellaProgetto & Config.TEMP_INI_FILE
                File.Copy(fileActE, tempInitName, True)

                Dim sections As String() = File.ReadAllLines(tempInitName)

                File.Delete(tempInitName)

                Dim segValue As String = IIf(mParent.Opzioni.ComplexVarSeparateSegment, "ON", "OFF").ToString
                Dim segVarHeading As String = String.Empty
                Dim segVarLine As String = String.Format("{0}={1}", chComplexVarSegment, segValue)
                Dim idx As Integer = 0
                For Each line In sections
                    If line.ToUpper().Contains(chComplexVarSegment) AndAlso Not line.ToUpper().Equals(segVarLine) Then
                        ' Changing an array element while enumerating the array is allowed, and
                        ' Exit For stops after the first replacement.
                        sections.SetValue(segVarLine, idx)
                        Exit For
                    End If
                    idx += 1
                Next

                File.WriteAllLines(tempInitName, sections)

                File.Copy(tempInitName, fileActE, True)
                File.Delete(tempInitName)

                ' Only the ON case is logged; an OFF rewrite leaves no log line.
                If mParent.Opzioni.ComplexVarSeparateSegment Then
                    mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonVarComplesse & ": " & segValue)
                    mParent.Log.Flush()
                End If
            Catch ex As Exception
                ' Any failure in the rewrite is only logged; the method does not throw.
                mParent.Log.WriteError(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' When a generated variable has the same name as one removed from the exported XML into
    ''' varList, every child of the removed node is moved onto the new one, so fields added in
    ''' Straton survive regeneration. The loop runs backwards because AppendChild detaches each
    ''' child from its old parent, so the children arrive in reverse order. A second variable with
    ''' the same name finds the stored node already empty.
    ''' </summary>
    Private Sub controllaCampiStraton(varList As Dictionary(Of String, XmlNode), nodeVariable As XmlElement)
        Dim name As String = nodeVariable.Attributes("name").Value
        If varList.ContainsKey(name) Then
            Dim nodeInfo As XmlNode = varList(name)

            For Idx As Integer = nodeInfo.ChildNodes.Count - 1 To 0 Step -1
                'per ogni campo da tenere lo copio nella nuova variabile che creo
                Dim nodo As XmlNode = nodeInfo.ChildNodes(Idx)
                Dim type As String = nodo.Attributes("type").Value
                nodeVariable.AppendChild(nodo)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the given appli.xml in place. The first top-level Folder named "telecontrollo" in
    ''' any case is removed, and when the project is a telecontrol one a new "TeleControllo" Folder
    ''' listing the fixed set of programs is appended. CopyEmptyProject calls this on each run, so
    ''' the folder always matches the current option. The root must be Appli, or the loop throws on
    ''' Nothing.
    ''' </summary>
    Private Sub checkAppliFolderTelecontrollo(file As String)
        ' load the xml 
        Dim docAppli As New XmlDocument
        docAppli.Load(file)

        ' get the root node Apply.xml
        Dim nodeAppli As XmlNode = docAppli.SelectSingleNode("Appli")
        Dim nodeFolder As XmlNode = Nothing
        Dim found As Boolean = False

        ' cerca la cartella dei telecontrollo
        For Each nodeFolder In nodeAppli.ChildNodes
            ' nodeFolder is the loop variable itself, so after Exit For it still points at the
            ' folder found; it is only removed when found is True.
            If nodeFolder.Name = "Folder" Then
                Dim nameAttributeFolderNodeNode As XmlNode = nodeFolder.Attributes.GetNamedItem("Name")

                If (Not nameAttributeFolderNodeNode Is Nothing) Then
                    If nameAttributeFolderNodeNode.Value.ToString.ToLower = "telecontrollo" Then
                        ' ho trovato la cartella dei telecontrollo
                        found = True
                        Exit For
                    End If
                End If
            End If
        Next

        Dim folderNodeAttribute As XmlAttribute

        ' lista dei programmi dei telecontrollo
        Dim programsList As New List(Of String)(New String() {"AlrAna", "AlrDig", "AlrFileInvio", "AlrGruppi", "AlrInvio", "cMax", "CmdSMS", "cMedia", "cMin", "ConvertDate", "ConvertTime", "CreaPathDir", "CreaPathFile", "DateTime", "GetValue", "Intestazione", "LogGestioneFile", "LogGruppo", "LogInvio", "LogRiga", "LogRigaGrp1", "LogRigaGrp2", "LogRigaGrp3", "LogRigaGrp4", "ReadLine", "ResetFile", "VarCalcolate"})
        ' Removing and re-adding keeps a single copy of the folder; any program references placed
        ' inside it by hand are dropped with it.
        If found Then
            ' rimuove tutti i prgrammi della cartella telecontrollo
            nodeAppli.RemoveChild(nodeFolder)
        End If


        ' aggiunge la cartella
        If (mParent.Opzioni.IsTelecontrollo) Then


            ' crea un nodo folder
            nodeFolder = docAppli.CreateElement("Folder")
            folderNodeAttribute = docAppli.CreateAttribute("Name")
            ' il loro nome e' Telecontrollo
            folderNodeAttribute.Value = "TeleControllo"
            nodeFolder.Attributes.Append(folderNodeAttribute)

            ' aggiunge i programmi
            For i = 0 To programsList.Count - 1
                Dim nodeProgram As XmlNode = docAppli.CreateElement("Program")
                folderNodeAttribute = docAppli.CreateAttribute("Name")
                folderNodeAttribute.Value = programsList.Item(i)
                nodeProgram.Attributes.Append(folderNodeAttribute)
                nodeFolder.AppendChild(nodeProgram)
            Next


            ' append the folder to the Appli.xml file
            nodeAppli.AppendChild(nodeFolder)

        End If

        ' rewrite the file
        docAppli.Save(file)
    End Sub

    ''' <summary>
    ''' Deletes every .csv in the project folder, including shm.csv and the per-data-area S7 files
    ''' that Znet2Xml writes again afterwards. Errors are swallowed per file, so one locked file
    ''' does not stop the rest.
    ''' </summary>
    Private Sub deleteCsvFile()
        Dim File As String
        Dim e As Exception
        For Each File In System.IO.Directory.GetFiles(mParent.CartellaProgetto, "*.csv")
            Try
                ' delete the file 
                System.IO.File.Delete(File)
            Catch e
                ' ignora l'errore della cancellazione di un file inesistente
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Strips the three bytes held in bomBytes from the start of the file, repeatedly, so a file
    ''' starting with two copies loses both, and rewrites the file only if at least one copy was
    ''' found. Example: a 10-byte file starting with one copy is rewritten as its last 7 bytes. A
    ''' missing file is logged and skipped.
    ''' </summary>
    Sub RemoveBOM(filePath As String)
        Dim bomBytes As Byte() = {&HEF, &HBB, &HBF}
        Dim bomLength As Integer = bomBytes.Length

        If Not File.Exists(filePath) Then
            mParent.Log.WriteInfo("File not found")
            Exit Sub
        End If

        Dim fileBytes() As Byte = File.ReadAllBytes(filePath)
        Dim newBytes() As Byte

        Dim hasBOM As Boolean = False

        ' The length test comes first and AndAlso short-circuits, so files shorter than three
        ' bytes are never indexed.
        While fileBytes.Length >= bomLength AndAlso fileBytes(0) = bomBytes(0) AndAlso
                fileBytes(1) = bomBytes(1) AndAlso fileBytes(2) = bomBytes(2)
            hasBOM = True

            ' ReDim takes the upper bound, so length minus three minus one gives an array exactly
            ' three bytes shorter.
            ReDim newBytes(fileBytes.Length - bomLength - 1)
            Array.Copy(fileBytes, bomLength, newBytes, 0, fileBytes.Length - bomLength)
            fileBytes = newBytes
        End While

        If hasBOM Then
            File.WriteAllBytes(filePath, fileBytes)
            mParent.Log.WriteInfo(String.Format("BOM removed with success from file: {0}", filePath))
            mParent.Log.Flush()
        Else
            mParent.Log.WriteInfo(String.Format("No BOM found into the file or file too short: {0}", filePath))
            mParent.Log.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Regenerates the ZNET-owned parts of Straton.xml. In order: load the XML; clear old
    ''' shared-memory nodes and CSV files; move every "_ZNET_" variable out of both global groups
    ''' into varList; add variables from the parent, S7 areas, calculated variables, RTU1 and
    ''' modules; rebuild the Modbus ports; replace the marked blocks in main, pStartUp and the
    ''' global defines; insert telecontrol programs; save, write shm.csv, and return False on
    ''' shared-memory overflow.
    ''' </summary>
    Public Function Znet2Xml() As Boolean
        Dim versioneStraton As Match = Regex.Match(New System.IO.DirectoryInfo(Config.PathStraton).Name, "STRATON (1[1-9]|[2-9]\d|[1-9]\d{2,})\.[A-Z0-9.]+")

        ' Code page 1252 is used both when saving Straton.xml and when writing appli.EQV.
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)

        Dim fileNameO As String = mParent.CartellaProgetto & "Straton.xml"

        ' XML:
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Const K5projectVariables As String = "K5project/variables"

        'legge il file straton.xml
        Try
            ' A missing or malformed file returns False before anything is deleted, so the CSV
            ' files and the XML stay as they were.
            xmlDoc.Load(fileNameO)
        Catch e As Exception
            Return False
        End Try

        ' CSV header used for each S7 data-area file; shm.csv gets the same header again at the
        ' end.
        Dim sLine As String = """NAME"";""OFFSET"";""SIZE"";""FORMAT"";""MODE"";""ERROR_REPORT"""

        ' recupera i nodi delle variabili
        Dim nodeVariabiliNoRitentive As XmlNode = xmlDoc.SelectSingleNode(K5projectVariables).FirstChild
        ' The retained group is taken as the sibling right after the first child of
        ' K5project/variables, the non-retained group, so the method depends on that order in the
        ' exported file.
        Dim nodeVariabiliRitentive As XmlNode = nodeVariabiliNoRitentive.NextSibling

        ' uso un ForwardList per l'ordinamento delle variabili per SHM
        Dim forwardShmList As New Dictionary(Of String, ShmCSV)

        'gestione spazio in memoria condivisa
        removeSharedMemory(xmlDoc)
        ' Runs before any CSV is written below, so files of data areas no longer configured
        ' disappear.
        deleteCsvFile()

        ' Since removeSharedMemory has just dropped the ZNET_SHM master, this recreates it with
        ' the current SharedMemorySize and an empty slave that collects every shared-memory
        ' variable of this run.
        Dim nodeSharedMemory As XmlNode = getSharedMemory(xmlDoc)

        ' cerca le variabili gia' registrate: cancella le variabili con DESC="_ZNET_ 
        ' tiene il nodo doppio (Primario-STRATON e Secondario-CTRL+MAIUSC)
        ' se la variabile era usata nella connessione ModbusMaster RTU, la tiene 
        ' per non modificare la visibilita' delle variabili
        Dim varList = New Dictionary(Of String, XmlNode)
        ' Shared-memory offset handed to every GetFieldbusVar call and to GetModbusRequests; its
        ' final value is compared with SharedMemorySize after the XML is saved.
        Dim offsetShm As Integer = 0
        'cerca le variabili ZPASS già esistenti nei due tipi di variabili, ritentive e non - e le elimina
        'lo faccio ora perchè così mantengo sempre in memoria solo le variabili che mi serviranno ed elimino subito quelle che non mi servono più
        For Idx As Integer = nodeVariabiliNoRitentive.ChildNodes.Count - 1 To 0 Step -1
            Dim nodeInfo As XmlNode = nodeVariabiliNoRitentive.ChildNodes(Idx)
            If nodeInfo.InnerXml.Contains("_ZNET_") Then
                nodeVariabiliNoRitentive.RemoveChild(nodeInfo)
                varList.Add(nodeInfo.Attributes("name").Value, nodeInfo)
            End If
        Next
        For Idx As Integer = nodeVariabiliRitentive.ChildNodes.Count - 1 To 0 Step -1
            Dim nodeInfo As XmlNode = nodeVariabiliRitentive.ChildNodes(Idx)
            If nodeInfo.InnerXml.Contains("_ZNET_") Then
                nodeVariabiliRitentive.RemoveChild(nodeInfo)
                varList.Add(nodeInfo.Attributes("name").Value, nodeInfo)
            End If
        Next

        'bug 21927 Devo mantenere l'ordine delle variabili nel file csv.
        'Se in una nuova variabile inserita in ZOCDS e ha nome identico ad una nuova variabile inserita in Straton
        ' i campi che erano loro propri non devono essere persi, ma copiati

        '
        'elaborazione delle variabili pack e unpack 
        '
        For Idx As Integer = 0 To mParent.Variables.Count - 1
            Dim var As ZNET.Variabili.Variable = mParent.Variables(Idx)

            ' Only enabled variables with a name are emitted. Retain picks the group, and with
            ' shared memory on a second node describing the same variable goes under the ZNET_SHM
            ' slave.
            If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then

                'legge le variabili
                Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)
                ' POU e Area globali (variabili)
                controllaCampiStraton(varList, nodeVariable)
                If var.Retain Then
                    nodeVariabiliRitentive.AppendChild(nodeVariable)
                Else
                    nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                End If

                If mSharedMemoryEnabled Then
                    nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                    nodeSharedMemory.AppendChild(nodeVariable)
                End If
            End If
        Next

        '
        'elaborazione delle variabili S7 raggruppate per tag-name
        '
        'Get the filters to be used
        Dim v_compVar As ZNET.Variabili.ComparaVariable = ZNET.Variabili.ComparaVariable.Default
        ' Variables of each data area are ordered by ascending S7 offset before their CSV rows are
        ' built.
        v_compVar.OrdinaPer(ZNET.Variabili.ComparaVariable.TipoComparazione.OffsetS7)
        v_compVar.Ascendente = True

        For Each conn As S7.S7_Connection In mParent.ConnessioniS7()
            For Each dataArea As S7.S7_DataArea In conn.DataAreas
                ' Each data area gets its own fieldbus master named after its FullName, with an
                ' S7_VARIABLES slave emptied on each run.
                Dim nodeSharedMemoryS7 As XmlNode = getSharedMemory(xmlDoc, dataArea)
                Dim csvContentS7 As String = sLine & vbCrLf
                Dim lineContentS7 As String = String.Empty

                ' Sort reorders dataArea.Variables itself, so the model's list keeps the new order
                ' after this call.
                dataArea.Variables.Sort(v_compVar) 'Devo stamparle in ordine di offset alto nel file csv

                For Each var As ZNET.Variabili.Variable In dataArea.Variables
                    If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                        'Add record on the local application Straton
                        Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)

                        controllaCampiStraton(varList, nodeVariable)
                        ' S7 variables always go to the non-retained group, whatever their Retain
                        ' flag.
                        nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                        nodeVariable = var.GetFieldbusVarS7(xmlDoc, lineContentS7)
                        nodeSharedMemoryS7.AppendChild(nodeVariable)
                        csvContentS7 &= lineContentS7 & vbCrLf
                    End If

                    ' The file is written inside the variable loop, so each pass rewrites it with
                    ' the rows so far and the last write holds them all; a data area without
                    ' variables gets no CSV.
                    mParent.salvaSuFile(csvContentS7, mParent.CartellaProgetto & dataArea.FullName & ".csv")
                Next


            Next
        Next

        'SOLO PER TELECONTROLLO
        'elaborazione delle variabili calcolate
        For Idx As Integer = 0 To mParent.Telecontrollo.VariabiliCalcolate.Count - 1
            Dim var As ZNET.Variabili.Variable = mParent.Telecontrollo.VariabiliCalcolate(Idx)

            If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then

                'legge le variabili
                Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)
                'pKeepData
                controllaCampiStraton(varList, nodeVariable)
                If var.Retain Then
                    'resta su Globale (ok)
                    nodeVariabiliRitentive.AppendChild(nodeVariable)
                Else
                    'sposta da Globale (Ritentiva) a Globale (Ok) le variabili pKeepData, pKeepHour, pKeepHourExc (ex p.KeepData)
                    nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                End If

                If mSharedMemoryEnabled Then
                    nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                    nodeSharedMemory.AppendChild(nodeVariable)
                End If
            End If
        Next


        ' Handles only the parent's RTU1 module. Mini RTU, S6001, the PASS/TWS4 I/O targets and
        ' the RT targets each attach "embed" and "profile" info elements built from the variable
        ' ID before placing the variable; other targets add no RTU variables here.
        If mParent.IsRTU1 Then
            'elaborazione delle variabili RTU
            Dim rtu As Moduli.Modulo = mParent.ModuloRTU1

            If mParent.IsMiniRTU Then
                For Idx As Integer = 0 To rtu.Variables.Count - 1
                    Dim var As ZNET.Variabili.Variable = rtu.Variables(Idx)

                    If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                        'legge le variabili
                        Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)

                        ' aggiunge profile 19/06/2014
                        Dim nodeInfo As XmlElement = StratonHelper.GetVarInfoElement(xmlDoc, "embed", Moduli.miniRTU.GetProfileEmbed(var.ID))
                        ' Mini RTU embed and profile strings come from static helpers on
                        ' Moduli.miniRTU, keyed by var.ID.
                        nodeVariable.AppendChild(nodeInfo)
                        nodeInfo = StratonHelper.GetVarInfoElement(xmlDoc, "profile", Moduli.miniRTU.GetProfileName(var.ID))
                        nodeVariable.AppendChild(nodeInfo)

                        controllaCampiStraton(varList, nodeVariable)
                        ' Counter and Totalizer channels go to the retained group; all other mini
                        ' RTU variables are non-retained.
                        If var.ID.StartsWith("Counter") OrElse var.ID.StartsWith("Totalizer") Then
                            nodeVariabiliRitentive.AppendChild(nodeVariable)
                        Else
                            nodeVariabiliNoRitentive.AppendChild(nodeVariable)
                        End If

                        If mSharedMemoryEnabled Then
                            nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                            nodeSharedMemory.AppendChild(nodeVariable)
                        End If
                    End If
                Next
            ElseIf mParent.Target = TWS.TargetType.S6001 Then
                For Idx As Integer = 0 To rtu.Variables.Count - 1
                    Dim var As ZNET.Variabili.Variable = rtu.Variables(Idx)

                    If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                        'legge le variabili
                        Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)

                        ' aggiunge profile 30/09/2017
                        Dim type As Integer = Moduli.S6001.GetProfileType(var.ID)
                        Dim index As Integer = Moduli.S6001.GetProfileIndex(var.ID)
                        ' Example: type 2 and index 5 give "(Vers=0 Type=2 Index=5)".
                        Dim nodeInfo As XmlElement = StratonHelper.GetVarInfoElement(xmlDoc, "embed", "(Vers=0 Type=" & type & " Index=" & index & ")")
                        nodeVariable.AppendChild(nodeInfo)
                        nodeInfo = StratonHelper.GetVarInfoElement(xmlDoc, "profile", "S6001IO")
                        nodeVariable.AppendChild(nodeInfo)

                        controllaCampiStraton(varList, nodeVariable)

                        nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                        If mSharedMemoryEnabled Then
                            nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                            nodeSharedMemory.AppendChild(nodeVariable)
                        End If
                    End If
                Next
            ElseIf mParent.Target = TWS.TargetType.Z_PASS2S_2 OrElse mParent.Target = TWS.TargetType.R_PASS_S OrElse mParent.Target = TWS.TargetType.Z_TWS4_2 Then
                For Idx As Integer = 0 To rtu.Variables.Count - 1
                    Dim var As ZNET.Variabili.Variable = rtu.Variables(Idx)

                    If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                        'legge le variabili
                        Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)

                        ' aggiunge profile
                        Dim type As Integer
                        Dim index As Integer
                        If mParent.Target = TWS.TargetType.Z_PASS2S_2 Then
                            type = Moduli.Z_PASS2S_IO.GetProfileType(var.ID)
                            index = Moduli.Z_PASS2S_IO.GetProfileIndex(var.ID)
                        ElseIf mParent.Target = TWS.TargetType.R_PASS_S Then
                            type = Moduli.R_PASS_S.GetProfileType(var.ID)
                            index = Moduli.R_PASS_S.GetProfileIndex(var.ID)
                        Else ' TWS4
                            type = Moduli.TWS4_IO.GetProfileType(var.ID)
                            index = Moduli.TWS4_IO.GetProfileIndex(var.ID)
                        End If
                        Dim nodeInfo As XmlElement = StratonHelper.GetVarInfoElement(xmlDoc, "embed", "(Vers=0 Type=" & type & " Index=" & index & ")")
                        nodeVariable.AppendChild(nodeInfo)
                        Dim profileName = String.Empty
                        ' For R_PASS_S, IDs starting with D or A get "RPASS_IO" and the rest
                        ' "ZPASS_GPS"; for Z_PASS2S_2 and Z_TWS4_2, D IDs get "ZPASS_DIO" and the
                        ' rest "ZPASS_GPS". StartsWith is case-sensitive, so an ID starting with
                        ' "d" is not treated as D.
                        Select Case mParent.Target
                            Case TWS.TargetType.R_PASS_S
                                Dim profileNameRPASS = "RPASS"
                                If var.ID.StartsWith("D") Then
                                    profileName = profileNameRPASS & "_IO"
                                ElseIf var.ID.StartsWith("A") Then
                                    profileName = profileNameRPASS & "_IO"
                                Else
                                    profileName = "ZPASS_GPS"

                                End If

                            Case Else
                                Dim profileNameZPASS = "ZPASS"
                                If var.ID.StartsWith("D") Then
                                    profileName = profileNameZPASS & "_DIO"
                                Else
                                    profileName = profileNameZPASS & "_GPS"
                                End If

                        End Select

                        nodeInfo = StratonHelper.GetVarInfoElement(xmlDoc, "profile", profileName)
                        nodeVariable.AppendChild(nodeInfo)

                        controllaCampiStraton(varList, nodeVariable)

                        nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                        If mSharedMemoryEnabled Then
                            nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                            nodeSharedMemory.AppendChild(nodeVariable)
                        End If
                    End If
                Next
            ElseIf mParent.IsRT Then
                For Idx As Integer = 0 To rtu.Variables.Count - 1
                    Dim var As ZNET.Variabili.Variable = rtu.Variables(Idx)

                    If var.Enabled AndAlso Not String.IsNullOrEmpty(var.Nome) Then
                        'legge le variabili
                        Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)

                        ' aggiunge profile
                        Dim type As Integer
                        Dim index As Integer
                        ' If the parent is RT but neither of these two targets, type and index
                        ' keep their initial 0.
                        If (mParent.Target = TWS.TargetType.Z_TWS4_RT) Then
                            type = Moduli.Z_TWS4_RT.GetProfileType(var.ID)
                            index = Moduli.Z_TWS4_RT.GetProfileIndex(var.ID)
                        ElseIf mParent.Target = TWS.TargetType.Z_PASS2S_RT Then
                            type = Moduli.Z_PASS2S_RT.GetProfileType(var.ID)
                            index = Moduli.Z_PASS2S_RT.GetProfileIndex(var.ID)
                        End If
                        Dim nodeInfo As XmlElement = StratonHelper.GetVarInfoElement(xmlDoc, "embed", "(Vers=0 Type=" & type & " Index=" & index & ")")
                        nodeVariable.AppendChild(nodeInfo)
                        Dim profileName As String = String.Empty
                        Dim profileNameZPASS = "ZPASS_RT"
                        ' RT targets use "ZPASS_RT_IO" for D and A IDs and "ZPASS_GPS" for the
                        ' rest.
                        If var.ID.StartsWith("D") Then
                            profileName = profileNameZPASS & "_IO"
                        ElseIf var.ID.StartsWith("A") Then
                            profileName = profileNameZPASS & "_IO"
                        Else
                            profileName = "ZPASS_GPS"
                        End If


                        nodeInfo = StratonHelper.GetVarInfoElement(xmlDoc, "profile", profileName)
                        nodeVariable.AppendChild(nodeInfo)

                        controllaCampiStraton(varList, nodeVariable)

                        nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                        If mSharedMemoryEnabled Then
                            nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                            nodeSharedMemory.AppendChild(nodeVariable)
                        End If
                    End If
                Next
            End If


        End If
        '
        'elaborazione delle variabili dei moduli
        '
        For Each [mod] As ZNET.Moduli.Modulo In mParent.Moduli
            ' elabora le variabili
            For Idx As Integer = 0 To [mod].Variables.Count - 1
                Dim var As ZNET.Variabili.Variable = [mod].Variables(Idx)

                ' Names made only of whitespace are skipped here, while the loops above only skip
                ' Nothing or empty names.
                If var.Enabled AndAlso StringExtensions.IsNotEmptyOrWhiteSpace(var.Nome) Then

                    'legge le variabili
                    Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)
                    controllaCampiStraton(varList, nodeVariable)
                    nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                    If mSharedMemoryEnabled Then
                        nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                        nodeSharedMemory.AppendChild(nodeVariable)
                    End If

                    ' InOut variables add two more Straton variables, from GetStratonElement_W and
                    ' GetStratonElement_Cmd, each with its own shared-memory entry when that is
                    ' enabled.
                    If var.TipoIO = Variabili.TypeIO.InOut Then

                        nodeVariable = var.GetStratonElement_W(xmlDoc)
                        controllaCampiStraton(varList, nodeVariable)
                        nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                        ' se variabile W condivisa allora e' presente 
                        If mSharedMemoryEnabled Then
                            nodeVariable = var.GetFieldbusVar_W(xmlDoc, offsetShm, forwardShmList)
                            nodeSharedMemory.AppendChild(nodeVariable)
                        End If

                        nodeVariable = var.GetStratonElement_Cmd(xmlDoc)
                        controllaCampiStraton(varList, nodeVariable)
                        nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                        ' se variabile Cmd condivisa allora e' presente 
                        If mSharedMemoryEnabled Then
                            nodeVariable = var.GetFieldbusVar_Cmd(xmlDoc, offsetShm, forwardShmList)
                            nodeSharedMemory.AppendChild(nodeVariable)
                        End If
                    End If

                End If
            Next

            '
            'elaborazione dei bit 
            '
            For Idx As Integer = 0 To [mod].Bits.Count - 1
                Dim var As ZNET.Variabili.VariableBit = [mod].Bits(Idx)

                ' Bits are filtered by IsOK rather than by Enabled and name, and always go to the
                ' non-retained group.
                If var.IsOK Then

                    'legge la variabile
                    Dim nodeVariable As XmlElement = var.GetStratonElement(xmlDoc)
                    controllaCampiStraton(varList, nodeVariable)
                    nodeVariabiliNoRitentive.AppendChild(nodeVariable)

                    If mSharedMemoryEnabled Then
                        nodeVariable = var.GetFieldbusVar(xmlDoc, offsetShm, forwardShmList)
                        nodeSharedMemory.AppendChild(nodeVariable)
                    End If
                End If
            Next

        Next

        ' Stored nodes that no generated variable claimed are dropped here; they were already
        ' removed from the document, so they disappear from Straton.xml.
        varList.Clear()

        'elaborazione delle connessioni Modbus Slave

        Dim nodeNetworks As XmlNode
        Dim nodeModbusArea As XmlNode

        nodeNetworks = xmlDoc.SelectSingleNode("K5project/networks")

        ' setta le proprieta' modbusport
        nodeModbusArea = nodeNetworks.SelectSingleNode("modbus")
        ' Existing children are kept only if they are masters whose rtu attribute is not "1", that
        ' is, masters not made by getModbusMaster; slave ports and serial masters are rebuilt
        ' below. The condition reads kind first and, for masters, rtu, so a child lacking the
        ' attribute it reaches makes .Value throw.
        If nodeModbusArea Is Nothing Then
            nodeModbusArea = nodeNetworks.AppendChild(xmlDoc.CreateElement("modbus"))
        Else
            Dim nodeInfo As XmlNode
            Dim Idx As Integer

            For Idx = nodeModbusArea.ChildNodes.Count - 1 To 0 Step -1
                nodeInfo = nodeModbusArea.ChildNodes(Idx)

                If nodeInfo.Attributes("kind").Value <> "master" OrElse nodeInfo.Attributes("rtu").Value = "1" Then
                    nodeModbusArea.RemoveChild(nodeInfo)
                End If
            Next
        End If

        ' definizione in CODICE
        Dim codice As String = String.Empty

        ' cerca le variabili gia' registrate: 
        ' una volta registrate   cancella le variabili che nel Desc hanno "_ZNET_(Primario-STRATON e Secondario-CTRL+MAIUSC)"
        Dim modbusMaster As XmlNode

        ' For each available serial, MasterModbus gets a new serial master port that collects the
        ' requests of every module whose address lies in FirstSlave..LastSlave, both ends
        ' included; SlaveModbus lets the serial add its own slave data and append ST text to
        ' codice.
        For Idx = 0 To mParent.AvailableSerials - 1
            Dim serial As TWS.SerialTWS = mParent.Serials(Idx)

            If serial.Task = TWS.SerialTask.MasterModbus Then
                modbusMaster = nodeModbusArea.AppendChild(getModbusMaster(xmlDoc, serial))

                ' Passed to each module's GetModbusRequests on this serial; if it is still False
                ' after all modules, a DUMMY request is appended so the port has at least one
                ' request.
                Dim varDummyAdded As Boolean = False

                'Modbus Master Connections: Request addInto bc.requests
                For Each [mod] As ZNET.Moduli.Modulo In mParent.Moduli
                    ' elabora i moduli della strada
                    If [mod].Indirizzo >= serial.FirstSlave AndAlso [mod].Indirizzo <= serial.LastSlave Then

                        ' recupera le richieste del modulo
                        For Each nodeRequest As XmlElement In [mod].GetModbusRequests(xmlDoc, serial, varDummyAdded, nodeVariabiliNoRitentive, nodeSharedMemory, offsetShm, forwardShmList)

                            modbusMaster.AppendChild(nodeRequest)

                        Next
                    End If
                Next

                ' provvisoria: serve 1 variabile su ogni seriale che ha protocollo
                If varDummyAdded = False Then

                    Dim nodeRequest As XmlElement = getDummyRequest(xmlDoc, serial)
                    modbusMaster.AppendChild(nodeRequest)
                End If

            ElseIf serial.Task = TWS.SerialTask.SlaveModbus Then

                serial.StratonAddModbusSlave(xmlDoc, nodeVariabiliNoRitentive, codice)
            End If

        Next

        ' aggiunge la prima porta Modbus Slave che e' su tutte le porte TCP
        modbusMaster = nodeModbusArea.AppendChild(xmlDoc.CreateElement("modbusport"))

        ' A single TCP slave port with unit SlaveAddressTCP carries the analog and digital
        ' requests; either is left out when its builder returns Nothing.
        Dim att As XmlAttribute
        att = xmlDoc.CreateAttribute("kind")
        att.Value = "slave"
        modbusMaster.Attributes.Append(att)

        att = xmlDoc.CreateAttribute("unit")
        att.Value = mParent.SlaveAddressTCP.ToString
        modbusMaster.Attributes.Append(att)

        ' declare a modbusslave
        Dim ModbusSlave As XmlNode = getModbusSlave(xmlDoc)
        If Not ModbusSlave Is Nothing Then
            modbusMaster.AppendChild(ModbusSlave)
        End If

        Dim ModbusSlaveD As XmlNode = getModbusSlaveD(xmlDoc)

        If Not ModbusSlaveD Is Nothing Then
            modbusMaster.AppendChild(ModbusSlaveD)
        End If

        'CODICE

        Dim stratonCode As String = String.Empty
        If mParent.Opzioni.IsTelecontrollo Then
            stratonCode = mParent.Telecontrollo.GetMainCode()
        End If

        Dim s7Code As String = String.Empty
        ' getCodeVarsS7 returns the helper variable declarations and fills s7Code with the
        ' matching ST calls through its ByRef parameter.
        Dim varCodeS7 As List(Of XmlElement) = getCodeVarsS7(xmlDoc, s7Code)

        ' Generated ST order: serial slave code first, then the telecontrol main code, then the S7
        ' calls.
        Dim totalCode As String = codice & stratonCode & s7Code


        Dim nodePrograms As XmlNode = xmlDoc.SelectSingleNode(StratonProperties.K5projectPrograms)
        Dim nodeMain As XmlNode = StratonHelper.SelectSingleNode(nodePrograms, "pou", "name", "main")
        If nodeMain Is Nothing Then
            mParent.Log.WriteError("Manca il program 'main'!")
        Else
            'Use only the first child

            Dim nodeActualCode As XmlNode = nodeMain.FirstChild
            ' The first child of main is treated as its local variable group: ZNET-tagged
            ' declarations are removed backwards, then telecontrol locals and S7 helpers are
            ' appended.
            For Idx = nodeActualCode.ChildNodes.Count - 1 To 0 Step -1
                Dim nodeInfo As XmlNode = nodeActualCode.ChildNodes(Idx)
                If nodeInfo.InnerXml.Contains("_ZNET_") Then
                    nodeActualCode.RemoveChild(nodeInfo)
                End If
            Next

            If mParent.Opzioni.IsTelecontrollo Then
                Dim localVarsList As List(Of XmlElement) = mParent.Telecontrollo.GetLocalVars(xmlDoc)
                For Each var As XmlElement In localVarsList
                    nodeActualCode.AppendChild(var)
                Next
            End If

            For Each varCodeNode As XmlElement In varCodeS7
                nodeActualCode.AppendChild(varCodeNode)
            Next

            'Gets the XML node containing the STIL code
            Dim sourceSTILNode As XmlNode = nodeMain.SelectSingleNode("sourceSTIL")
            If sourceSTILNode Is Nothing Then
                mParent.Log.WriteError("Manca l'elemento 'Main-SourceSTIL'!")
            Else

                ' An empty sourceSTIL gets an empty text node so FirstChild.Value can be read and
                ' set below.
                If sourceSTILNode.FirstChild Is Nothing Then
                    sourceSTILNode.AppendChild(xmlDoc.CreateTextNode(""))
                End If

                Dim code = sourceSTILNode.FirstChild.Value

                Dim beginMarker As String = "// Start ZNET" & vbCrLf
                Dim endMarker As String = "// Stop ZNET" & vbCrLf
                Dim beginIndex As Integer = code.IndexOf(beginMarker)
                Dim endIndex As Integer = code.IndexOf(endMarker)

                ' Text between the markers is replaced; if either marker is missing or they are
                ' out of order, a new marked block is put in front of the existing code. Example:
                ' "A// Start ZNET" CRLF "old// Stop ZNET" CRLF "B" with totalCode "X" becomes "A//
                ' Start ZNET" CRLF CRLF "X// Stop ZNET" CRLF "B". Both markers include CRLF, so
                ' code with LF-only line ends never matches and a new block is added on each run.
                If beginIndex = -1 OrElse endIndex = -1 OrElse endIndex < beginIndex Then
                    ' el codigo inserito primera di ZPASS
                    code = beginMarker & vbCrLf & totalCode & endMarker & code
                Else
                    Dim head As String = code.Substring(0, beginIndex + beginMarker.Length)
                    Dim tail As String = code.Substring(endIndex)

                    'in sostituzione de el codigo inserito con ZPASS
                    code = head & vbCrLf & totalCode & tail
                End If
                sourceSTILNode.FirstChild.Value = code
            End If

        End If

        '(pStartUp)
        Dim zFirstLoopCode As String = String.Empty
        ' Only telecontrol projects set Z_FIRST_LOOP at startup; otherwise the marked block in
        ' pStartUp is left empty.
        If mParent.Opzioni.IsTelecontrollo Then
            zFirstLoopCode = "Z_FIRST_LOOP := true;" & vbCrLf & vbCrLf
        End If

        Dim nodePStartUp As XmlNode = StratonHelper.SelectSingleNode(nodePrograms, "pou", "name", "pStartUp")
        If nodePStartUp Is Nothing Then
            mParent.Log.WriteError("Manca il program 'pStartUp'!")
        Else
            'Use only the first child
            Dim nodeActualCode As XmlNode = nodePStartUp.FirstChild


            'Gets the XML node containing the STIL code
            Dim sourceSTILNode As XmlNode = nodePStartUp.SelectSingleNode("sourceSTIL")
            If sourceSTILNode Is Nothing Then
                mParent.Log.WriteError("Manca l'elemento 'pStartUp-SourceSTIL'!")
            Else

                If sourceSTILNode.FirstChild Is Nothing Then
                    sourceSTILNode.AppendChild(xmlDoc.CreateTextNode(""))
                End If

                Dim code = sourceSTILNode.FirstChild.Value

                Dim beginMarker As String = "// Start ZNET" & vbCrLf
                Dim endMarker As String = "// Stop ZNET" & vbCrLf
                Dim beginIndex As Integer = code.IndexOf(beginMarker)
                Dim endIndex As Integer = code.IndexOf(endMarker)

                ' Same marker rule as for main, with zFirstLoopCode as the block content.
                If beginIndex = -1 OrElse endIndex = -1 OrElse endIndex < beginIndex Then
                    ' el codigo inserito primera di ZPASS
                    code = beginMarker & vbCrLf & zFirstLoopCode & endMarker & code
                Else
                    Dim head As String = code.Substring(0, beginIndex + beginMarker.Length)
                    Dim tail As String = code.Substring(endIndex)

                    'in sostituzione de el codigo inserito con ZPASS
                    code = head & vbCrLf & zFirstLoopCode & tail
                End If
                sourceSTILNode.FirstChild.Value = code
            End If


        End If
        'fine pStartUp

        Try
            ' Only telecontrol projects change the vmheap option, to -1. A missing settings,
            ' compiler or cmpoptions node throws, and the error is only logged.
            Dim nodeK5project = xmlDoc.SelectSingleNode(StratonProperties.K5projectSettings)
            Dim nodeCompiler = nodeK5project.SelectSingleNode("compiler")
            Dim nodeCmpoptions = nodeCompiler.SelectSingleNode("cmpoptions")

            Dim nodeOptionVmheap As XmlNode = StratonHelper.SelectSingleNode(nodeCmpoptions, "opt", "name", "vmheap")
            If nodeOptionVmheap IsNot Nothing AndAlso mParent.Opzioni.IsTelecontrollo Then
                nodeOptionVmheap.Attributes.GetNamedItem("value").Value = "-1"
            End If
        Catch ex As Exception
            mParent.Log.WriteError(ex.Message)
        End Try

        'Inserisce le Defines Globali

        Dim globalCode As String = String.Empty
        If mParent.Opzioni.IsTelecontrollo Then
            globalCode = mParent.Telecontrollo.GetGlobalDefinitions()
        End If

        ' Finds the definitions child named "(global)" in any case. A missing block is appended at
        ' the end rather than put in front. The result is not stored back in the XML node: it is
        ' written to appli.EQV in the project folder, which UpdateStraton then copies into the
        ' subfolder.
        Dim nodeDefinitions As XmlNode = xmlDoc.SelectSingleNode(StratonProperties.K5projectDefinitions)
        Dim nodeGlobalDefines As XmlNode = Nothing

        For Each modbusMasterNode As XmlNode In nodeDefinitions.ChildNodes
            If modbusMasterNode.Attributes("name").Value.ToLower() = "(global)" Then
                nodeGlobalDefines = modbusMasterNode
                Exit For
            End If
        Next

        If nodeGlobalDefines Is Nothing Then
            mParent.Log.WriteError("Mancano le Global Defines!")
        Else
            If nodeGlobalDefines.FirstChild Is Nothing Then
                nodeGlobalDefines.AppendChild(xmlDoc.CreateTextNode(""))
            End If

            Dim globalDefinesCodeCurrent = nodeGlobalDefines.FirstChild.Value

            Dim beginTag As String = "// Start ZNET" & vbCrLf
            Dim endTag As String = "// Stop ZNET" & vbCrLf
            Dim beginIndex As Integer = globalDefinesCodeCurrent.IndexOf(beginTag)
            Dim endIndex As Integer = globalDefinesCodeCurrent.IndexOf(endTag)


            ' Verifica se esistono i TAG Start e Stop ZNET
            ' se esistono effettua la sostituzione 
            ' altrimenti accoda al contenuto GlobalDefines
            ' con i TAG e il codice 
            If Not (beginIndex = -1 OrElse endIndex = -1 OrElse endIndex < beginIndex) Then
                ' inserisce il codice tra i TAG 

                Dim head As String = globalDefinesCodeCurrent.Substring(0, beginIndex + beginTag.Length)
                Dim tail As String = globalDefinesCodeCurrent.Substring(endIndex)

                globalDefinesCodeCurrent = head & vbCrLf & globalCode & tail
            Else
                ' accoda al contenuto i TAG e il codice 
                globalDefinesCodeCurrent = globalDefinesCodeCurrent & vbCrLf & beginTag & vbCrLf & globalCode & endTag
            End If

            'Modificato a seguito del rischio evidenziato [REV.38739]
            'Scrive con encoding 1252 default "Occidentale"
            FileUtils.WriteToFile(globalDefinesCodeCurrent, mParent.CartellaProgetto & StratonProperties.FILE_APPLI_EQV, encoding, True)

        End If

        'Inserimento programmi per il telecontrollo
        If mParent.Opzioni.IsTelecontrollo Then

            'inserimento programma intestazione
            Dim codeProgram As String = mParent.Telecontrollo.GetIntestazione()

            ' insertProgram only fills programs that already exist in the XML; a name not found
            ' there is skipped without any log.
            insertProgram(xmlDoc, nodePrograms, "intestazione", codeProgram)

            'inserimento programma LogRiga
            codeProgram = mParent.Telecontrollo.GetLogRiga()
            insertProgram(xmlDoc, nodePrograms, "logriga", codeProgram)

            'inserimento programma LogRigaGrp
            For grp As Integer = 0 To 3
                codeProgram = mParent.Telecontrollo.GetLogRigaGrp(grp)
                insertProgram(xmlDoc, nodePrograms, "logrigagrp" & (grp + 1), codeProgram)
            Next

            'inserimento programma CMD SMS
            codeProgram = mParent.Telecontrollo.GetCmdSMS()
            insertProgram(xmlDoc, nodePrograms, "cmdsms", codeProgram)

            'inserimento programma VarCalcolate
            Dim varCalcolateList As New List(Of XmlElement)()

            ' GetVarCalcolate fills varCalcolateList with the local declarations that are moved
            ' into the varcalcolate program just below.
            If mParent.Telecontrollo.VariabiliCalcolate.Count > 0 Then
                codeProgram = mParent.Telecontrollo.GetVarCalcolate(xmlDoc, varCalcolateList)
                insertProgram(xmlDoc, nodePrograms, "varcalcolate", codeProgram)
            End If

            'inserimento variabili locali calcolate
            Dim nodeVarCalcolate As XmlNode = Nothing
            ' Locates varcalcolate to swap its ZNET-tagged local declarations for the collected
            ' ones; when no calculated variables exist the list is empty and the old ones are only
            ' removed.
            For Each modbusMasterNode As XmlNode In nodePrograms.ChildNodes
                If modbusMasterNode.Attributes("name").Value.ToLower() = "varcalcolate" Then
                    nodeVarCalcolate = modbusMasterNode
                    Exit For
                End If
            Next
            If nodeVarCalcolate IsNot Nothing Then
                Dim nodeActualCode As XmlNode = nodeVarCalcolate.FirstChild
                For Idx = nodeActualCode.ChildNodes.Count - 1 To 0 Step -1
                    Dim nodeInfo As XmlNode = nodeActualCode.ChildNodes(Idx)
                    If nodeInfo.InnerXml.Contains("_ZNET_") Then
                        nodeActualCode.RemoveChild(nodeInfo)
                    End If
                Next

                For Each var As XmlElement In varCalcolateList
                    nodeActualCode.AppendChild(var)
                Next
            End If
            ' The same list is cleared and reused for the alrgruppi locals; with no alarms it
            ' stays empty and alrgruppi only loses its ZNET-tagged declarations.
            varCalcolateList.Clear()

            'inserimento programma AlarmGruppi
            If mParent.Telecontrollo.AllarmiAnalogici.Count > 0 OrElse mParent.Telecontrollo.AllarmiDigitali.Count > 0 Then
                codeProgram = mParent.Telecontrollo.GetAlrGruppi(xmlDoc, varCalcolateList)
                insertProgram(xmlDoc, nodePrograms, "alrgruppi", codeProgram)
            End If

            'inserimento variabili locali alrgruppi
            Dim nodeAlrGruppi As XmlNode = Nothing
            For Each modbusMasterNode As XmlNode In nodePrograms.ChildNodes
                If modbusMasterNode.Attributes("name").Value.ToLower() = "alrgruppi" Then
                    nodeAlrGruppi = modbusMasterNode
                    Exit For
                End If
            Next
            If nodeAlrGruppi IsNot Nothing Then
                Dim nodeActualCode As XmlNode = nodeAlrGruppi.FirstChild
                For Idx = nodeActualCode.ChildNodes.Count - 1 To 0 Step -1
                    Dim nodeInfo As XmlNode = nodeActualCode.ChildNodes(Idx)
                    If nodeInfo.InnerXml.Contains("_ZNET_") Then
                        nodeActualCode.RemoveChild(nodeInfo)
                    End If
                Next

                For Each var As XmlElement In varCalcolateList
                    nodeActualCode.AppendChild(var)
                Next
            End If

            'inserimento programma AlarmInvio
            If mParent.Telecontrollo.AllarmiAnalogici.Count > 0 OrElse mParent.Telecontrollo.AllarmiDigitali.Count > 0 Then
                ' Alarm sending is generated under the same condition as alrgruppi: at least one
                ' analog or digital alarm.
                codeProgram = mParent.Telecontrollo.GetAlrInvio(xmlDoc)
                insertProgram(xmlDoc, nodePrograms, "alrinvio", codeProgram)
            End If
        End If

        ' Saving through a StreamWriter writes the file in code page 1252, and XmlDocument.Save
        ' takes the declared encoding from the writer.
        Using writer As New StreamWriter(fileNameO, False, encoding)
            xmlDoc.Save(writer)
        End Using
        '[Z-Net]
        '[Da qui parte la modifica per abilitare lo scambio dei dati via memoria condivisa]
        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonXMLupdated)

        ' SHM.CSV

        ' crea lo shm.csv che servira' per smistare i dati ricevuti
        sLine = """NAME"";""OFFSET"";""SIZE"";""FORMAT"";""MODE"";""ERROR_REPORT""" & vbCrLf

        ' One row per ShmCSV in forwardShmList, in the dictionary's enumeration order.
        For Each shmCsv As ShmCSV In forwardShmList.Values
            sLine &= shmCsv.ToString & vbCrLf
        Next
        forwardShmList.Clear()

        'salva lo shm.csv
        mParent.salvaSuFile(sLine, mParent.CartellaProgetto & StratonProperties.FILENAME_SHMCSV)


        ' The check runs after every file has been written, so the files exist even when it
        ' returns False. Example: with SharedMemorySize 4096, a final offset of 4096 or more
        ' fails.
        If mSharedMemoryEnabled AndAlso offsetShm >= SharedMemorySize Then
            mParent.Log.WriteError(TestiNs.TestiLoc.Common.StratonSharedMemoryAlert)

            Return False

        End If

        mParent.Log.Flush()

        Return True

    End Function

    ''' <summary>
    ''' For every data area with at least one variable, declares five helpers named after FullName
    ''' with the suffixes _READ, _WRITE, _READ_PLS, _READ_ENABLE and _WRITE_ENABLE, and emits ST
    ''' that pulses a read every ScanFrequency milliseconds and calls the read and write blocks.
    ''' Example: FullName "C1_DB1" and ScanFrequency 500 give "C1_DB1_READ_PLS(TRUE, T#500ms);".
    ''' </summary>
    Private Function getCodeVarsS7(ByVal doc As XmlDocument, ByRef s7Code As String) As List(Of XmlElement)
        Dim retVal As New List(Of XmlElement)()
        s7Code = String.Empty
        For Each conn As S7.S7_Connection In mParent.ConnessioniS7()
            For Each dataArea As S7.S7_DataArea In conn.DataAreas
                If dataArea.Variables.Count > 0 Then
                    Dim varReadName As String = dataArea.FullName & "_READ"
                    Dim varWriteName As String = dataArea.FullName & "_WRITE"
                    Dim varReadPlsName As String = dataArea.FullName & "_READ_PLS"
                    Dim varReadEnableName As String = dataArea.FullName & "_READ_ENABLE"
                    Dim varWriteEnableName As String = dataArea.FullName & "_WRITE_ENABLE"

                    'Straton side 
                    Dim nodeInfo As XmlElement = GetVarNode(doc, varReadName, "S7_DB_READ", String.Empty)
                    retVal.Add(nodeInfo)
                    nodeInfo = GetVarNode(doc, varWriteName, "S7_DB_WRITE", String.Empty)
                    retVal.Add(nodeInfo)
                    nodeInfo = GetVarNode(doc, varReadPlsName, "PLS", String.Empty)
                    retVal.Add(nodeInfo)
                    nodeInfo = GetVarNode(doc, varReadEnableName, "BOOL", String.Empty)
                    retVal.Add(nodeInfo)
                    nodeInfo = GetVarNode(doc, varWriteEnableName, "BOOL", String.Empty)
                    retVal.Add(nodeInfo)

                    'LINUX Code (ST code)
                    s7Code &= "// Connection {0} - DataArea {1}".FormatWith(conn.Name, dataArea.Name) & vbCrLf
                    s7Code &= "{0}(TRUE, T#{1}ms);".FormatWith(varReadPlsName, dataArea.ScanFrequency) & vbCrLf
                    ' A pulse sets the read enable only while the write enable is off.
                    s7Code &= "IF NOT {2} AND {0}.Q THEN {1} := TRUE; END_IF;".FormatWith(varReadPlsName, varReadEnableName, varWriteEnableName) & vbCrLf
                    s7Code &= "{0}('{1}', {2}, {3}, '{4}', {5}, {6}, 0, {7}, {8}, {9});" _
                                    .FormatWith(varReadName, conn.IpAddress, conn.Rack, conn.Slot, dataArea.FullName, dataArea.Size, dataArea.DataBlockIndex, dataArea.Size, conn.ReadTimeout, varReadEnableName) & vbCrLf
                    s7Code &= "{0}('{1}', {2}, {3}, '{4}', {5}, {6}, 0, {7}, {8}, {9});" _
                                    .FormatWith(varWriteName, conn.IpAddress, conn.Rack, conn.Slot, dataArea.FullName, dataArea.Size, dataArea.DataBlockIndex, dataArea.Size, conn.WriteTimeout, varWriteEnableName) & vbCrLf & vbCrLf
                End If
            Next

        Next
        Return retVal

    End Function

    ''' <summary>
    ''' Builds a var element with name and type plus a desc info child that always contains
    ''' "_ZNET_", so the next Znet2Xml run recognizes and removes it. Example: "Pump" gives desc
    ''' "Pump - _ZNET_", and an empty description gives just "_ZNET_".
    ''' </summary>
    Public Shared Function GetVarNode(ByVal doc As XmlDocument, ByVal nome As String, ByVal tipo As String, ByVal descrizione As String) As XmlElement
        Dim nodeVar As XmlElement = doc.CreateElement("var")

        ' crea l'attributo name e lo aggiunge al nodo via
        Dim attVar As XmlAttribute = doc.CreateAttribute("name")
        attVar.Value = nome
        nodeVar.Attributes.Append(attVar)
        ' crea l'attributo type e lo aggiunge al nodo via
        attVar = doc.CreateAttribute("type")
        attVar.Value = tipo
        nodeVar.Attributes.Append(attVar)
        Dim nodeInfo As XmlElement
        Dim desValue As String
        If (String.IsNullOrEmpty(descrizione)) Then
            desValue = "_ZNET_"

        Else
            desValue = descrizione & " - _ZNET_"
        End If
        nodeInfo = StratonHelper.GetVarInfoElement(doc, "desc", desValue)
        nodeVar.AppendChild(nodeInfo)

        Return nodeVar
    End Function

    ''' <summary>
    ''' Replaces the whole STIL text of the program whose name matches in any case; no markers are
    ''' used, so any code written by hand in that program is overwritten. Nothing happens when the
    ''' program or its sourceSTIL is missing.
    ''' </summary>
    Private Sub insertProgram(ByVal doc As XmlDocument, ByVal nodePrograms As XmlNode, ByVal nomeProgramma As String, ByVal code As String)
        Dim nodeP As XmlNode = Nothing
        For Each modbusMasterNode As XmlNode In nodePrograms.ChildNodes
            If modbusMasterNode.Attributes("name").Value.ToLower() = nomeProgramma.ToLower() Then
                nodeP = modbusMasterNode
                Exit For
            End If
        Next

        If nodeP IsNot Nothing Then
            Dim sourceSTIL As XmlNode = nodeP.SelectSingleNode("sourceSTIL")
            If sourceSTIL IsNot Nothing Then
                If sourceSTIL.FirstChild Is Nothing Then
                    sourceSTIL.AppendChild(doc.CreateTextNode(""))
                End If
                sourceSTIL.FirstChild.Value = code
            End If
        End If
    End Sub


    ''' <summary>
    ''' Merges Straton.xml back into the project with K5B.exe XMLMERGE, waits for it to exit, then
    ''' copies the appli.EQV written by Znet2Xml from the project folder into the subfolder with
    ''' overwrite. The executable path uses a literal backslash where the other callers use
    ''' Path.DirectorySeparatorChar.
    ''' </summary>
    Public Sub UpdateStraton()

        Dim nomeFileXml = """" + mParent.CartellaProgetto + "Straton.xml" + """"
        Dim progetto As String = """" & mParent.CartellaProgetto & mParent.NomeProgetto & """"
        Dim eseguibile = Config.PathStraton & "\K5B.exe"
        Dim paramImportXml As String = "XMLMERGE " & progetto & " " & nomeFileXml
        Dim importXml As Process = System.Diagnostics.Process.Start(New ProcessStartInfo() With {.FileName = eseguibile, .Arguments = paramImportXml, .WindowStyle = ProcessWindowStyle.Hidden})

        Do
            Thread.Sleep(10)
        Loop While importXml.HasExited = False

        Dim ePath As String = mParent.CartellaProgetto & mParent.NomeProgetto & "\"
        Dim fileEQV As String = ePath & FILE_APPLI_EQV

        Dim fileEQ As String = mParent.CartellaProgetto & FILE_APPLI_EQV
        If File.Exists(fileEQ) Then
            File.Copy(fileEQ, fileEQV, True)
        End If
        ' fine mod [Z-Net]
        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonXMLimported)
        mParent.Log.Flush()
    End Sub

    ''' <summary>
    ''' Placeholder request named DUMMY: reads one holding register at address 0 of slave 1 every
    ''' cycle given by the call attribute, using the serial's own timeout.
    ''' </summary>
    Private Function getDummyRequest(ByVal doc As XmlDocument, ByVal serial As TWS.SerialTWS) As XmlElement
        Dim modbusReq As XmlElement = doc.CreateElement("modbusreq")

        Dim att As XmlAttribute
        att = doc.CreateAttribute("name")
        att.Value = "DUMMY"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("mode")
        att.Value = "Read Holding Registers"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("address")
        att.Value = "0"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("nbitem")
        att.Value = "1"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("slave")
        att.Value = "1"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("call")
        att.Value = "Periodic(1000,5000)"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("timeout")
        att.Value = serial.RequestTimeout.ToString()
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("retry")
        att.Value = "1"
        modbusReq.Attributes.Append(att)

        Return modbusReq
    End Function

    ''' <summary>
    ''' Serial master port. The rtu attribute "1" is what the cleanup in Znet2Xml uses to drop these
    ''' ports on the next run; port takes StratonPort and reqdelay takes the serial's Delay.
    ''' </summary>
    Private Function getModbusMaster(ByVal doc As XmlDocument, ByVal serial As TWS.SerialTWS) As XmlNode
        Dim modbusMaster As XmlElement = doc.CreateElement("modbusport")

        Dim att As XmlAttribute
        att = doc.CreateAttribute("kind")
        att.Value = "master"
        modbusMaster.Attributes.Append(att)

        att = doc.CreateAttribute("address")
        att.Value = serial.StratonAddress
        modbusMaster.Attributes.Append(att)

        att = doc.CreateAttribute("port")
        att.Value = StratonPort.ToString
        modbusMaster.Attributes.Append(att)

        att = doc.CreateAttribute("sdiags")
        att.Value = "1"
        modbusMaster.Attributes.Append(att)

        att = doc.CreateAttribute("reconnect")
        att.Value = "1"
        modbusMaster.Attributes.Append(att)

        att = doc.CreateAttribute("disabled")
        att.Value = "0"
        modbusMaster.Attributes.Append(att)

        ' bug 4080
        att = doc.CreateAttribute("reqdelay")
        att.Value = serial.Delay.ToString
        modbusMaster.Attributes.Append(att)

        att = doc.CreateAttribute("rtu")
        att.Value = "1"
        modbusMaster.Attributes.Append(att)

        Return modbusMaster
    End Function

    ''' <summary>
    ''' Removes the ZNET_SHM master, then every master whose DESC is "_ZNET_", one at a time until
    ''' none is found. Without a K5BusShm2 node nothing happens, but a missing fieldbus node throws.
    ''' </summary>
    Private Sub removeSharedMemory(ByVal doc As XmlDocument)
        Dim field As XmlNode = doc.SelectSingleNode(K5projectFieldbus)
        Dim busShm2 As XmlNode = field.SelectSingleNode(K5BusShm2)

        If Not busShm2 Is Nothing Then
            Dim masterNode As XmlNode = StratonHelper.SelectSingleNode(busShm2, FIELDBUS_MASTER, ATTRIBUTE_NAME, ZNET_SHM)
            If Not masterNode Is Nothing Then
                busShm2.RemoveChild(masterNode)
            End If

            Do
                masterNode = StratonHelper.SelectSingleNode(busShm2, FIELDBUS_MASTER, ATTRIBUTE_DESC, "_ZNET_")
                If masterNode Is Nothing Then
                    Exit Do
                End If
                busShm2.RemoveChild(masterNode)
            Loop


        End If
    End Sub

    ''' <summary>
    ''' Find-or-create chain K5BusShm2, ZNET_SHM master, ZNET_VARIABLES slave, with K5ID values 1, 2
    ''' and 3 on creation. An existing slave is emptied so only this run's variables remain; an
    ''' existing master keeps the SIZE it was created with.
    ''' </summary>
    Private Function getSharedMemory(ByVal doc As XmlDocument) As XmlNode
        Dim field As XmlNode = doc.SelectSingleNode(K5projectFieldbus)
        Dim busShm2 As XmlNode = field.SelectSingleNode(K5BusShm2)
        If busShm2 Is Nothing Then
            busShm2 = field.AppendChild(doc.CreateElement(K5BusShm2))

            Dim attr As XmlAttribute
            attr = doc.CreateAttribute(K5ID)
            attr.Value = "1"
            busShm2.Attributes.Append(attr)

        End If

        Dim masterNode As XmlNode = StratonHelper.SelectSingleNode(busShm2, FIELDBUS_MASTER, ATTRIBUTE_NAME, ZNET_SHM)
        If masterNode Is Nothing Then
            masterNode = busShm2.AppendChild(doc.CreateElement(FIELDBUS_MASTER))

            Dim attr As XmlAttribute
            attr = doc.CreateAttribute(K5ID)
            attr.Value = "2"
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute(ATTRIBUTE_NAME)
            attr.Value = ZNET_SHM
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute("SIZE")
            attr.Value = SharedMemorySize.ToString
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute("MODE")
            attr.Value = "0"
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute("MUTEX")
            attr.Value = "1"
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute(ATTRIBUTE_DESC)
            attr.Value = ""
            masterNode.Attributes.Append(attr)
        End If

        Dim slaveNode As XmlNode = StratonHelper.SelectSingleNode(masterNode, FIELDBUS_SLAVE, ATTRIBUTE_DESC, StratonProperties.ZNET_VARIABLES)
        If slaveNode Is Nothing Then
            slaveNode = masterNode.AppendChild(doc.CreateElement(FIELDBUS_SLAVE))

            Dim attr As XmlAttribute
            attr = doc.CreateAttribute(K5ID)
            attr.Value = "3"
            slaveNode.Attributes.Append(attr)

            attr = doc.CreateAttribute(ATTRIBUTE_DESC)
            attr.Value = StratonProperties.ZNET_VARIABLES
            slaveNode.Attributes.Append(attr)
        Else
            For Idx As Integer = slaveNode.ChildNodes.Count - 1 To 0 Step -1
                Dim var As XmlNode = slaveNode.ChildNodes(Idx)
                slaveNode.RemoveChild(var)
            Next
        End If

        Return slaveNode
    End Function

    ''' <summary>
    ''' Same chain for one S7 data area: the master is named after FullName, takes SIZE from the
    ''' area and DESC "_ZNET_" so removeSharedMemory drops it next time; K5ID values are 0 here.
    ''' </summary>
    Private Function getSharedMemory(ByVal doc As XmlDocument, ByVal dataArea As S7.S7_DataArea) As XmlNode
        Dim field As XmlNode = doc.SelectSingleNode(K5projectFieldbus)
        Dim busShm2 As XmlNode = field.SelectSingleNode(K5BusShm2)
        If busShm2 Is Nothing Then
            busShm2 = field.AppendChild(doc.CreateElement(K5BusShm2))

            Dim attr As XmlAttribute
            attr = doc.CreateAttribute(K5ID)
            attr.Value = "1"
            busShm2.Attributes.Append(attr)

        End If
        Dim masterNode As XmlNode = StratonHelper.SelectSingleNode(busShm2, FIELDBUS_MASTER, ATTRIBUTE_NAME, dataArea.FullName)
        If masterNode Is Nothing Then
            masterNode = busShm2.AppendChild(doc.CreateElement(FIELDBUS_MASTER))

            Dim attr As XmlAttribute
            attr = doc.CreateAttribute(K5ID)
            attr.Value = "0"
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute(ATTRIBUTE_NAME)
            attr.Value = dataArea.FullName
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute("SIZE")
            attr.Value = dataArea.Size.ToString
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute("MODE")
            attr.Value = "0"
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute("MUTEX")
            attr.Value = "1"
            masterNode.Attributes.Append(attr)

            attr = doc.CreateAttribute(ATTRIBUTE_DESC)
            attr.Value = "_ZNET_"
            masterNode.Attributes.Append(attr)
        End If

        Dim slaveNode As XmlNode = StratonHelper.SelectSingleNode(masterNode, FIELDBUS_SLAVE, ATTRIBUTE_DESC, S7_VARIABLES)
        If slaveNode Is Nothing Then
            slaveNode = masterNode.AppendChild(doc.CreateElement(FIELDBUS_SLAVE))

            Dim attr As XmlAttribute
            attr = doc.CreateAttribute(K5ID)
            attr.Value = "0"
            slaveNode.Attributes.Append(attr)

            attr = doc.CreateAttribute(ATTRIBUTE_DESC)
            attr.Value = S7_VARIABLES
            slaveNode.Attributes.Append(attr)
        Else
            For Idx As Integer = slaveNode.ChildNodes.Count - 1 To 0 Step -1
                Dim var As XmlNode = slaveNode.ChildNodes(Idx)
                slaveNode.RemoveChild(var)
            Next
        End If

        Return slaveNode
    End Function

    ''' <summary>
    ''' Builds the analog TCP slave request from every enabled, IsOPC, non-digital variable of the
    ''' parent, the S7 data areas, RTU1 and the modules, in that order. tot starts at 1 and
    ''' getModbusSlaveItem only raises it to the highest register reached, so nbitem ends as tot + 1
    ''' and a request is returned even with no items. Example: one unscaled variable at Offset 10
    ''' with 2 registers gives tot 11 and nbitem 12.
    ''' </summary>
    Private Function getModbusSlave(doc As XmlDocument) As XmlNode
        Dim modbusReq As XmlElement = doc.CreateElement("modbusreq")

        Dim att As XmlAttribute
        Dim attNbItem As XmlAttribute

        ' numero di item trovati inizializzato a 1 per fargli trovare
        ' il dummy_valore
        Dim tot As Integer = 1

        '---------------DUMMY_VALORE------------------
        'mettere nella connessione un DUMMY_VALORE
        'ATTRIBUTI
        att = doc.CreateAttribute("name")
        att.Value = "Modbus Slave Analogic"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("mode")
        att.Value = "Read Holding Registers"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("address")
        att.Value = "0"
        modbusReq.Attributes.Append(att)

        attNbItem = doc.CreateAttribute("nbitem")
        attNbItem.Value = tot.ToString()
        modbusReq.Attributes.Append(attNbItem)

        'add variable in
        For Idx As Integer = 0 To mParent.Variables.Count - 1
            Dim var As ZNET.Variabili.Variable = mParent.Variables.Item(Idx)

            If var.Enabled Then
                If var.IsOPC Then
                    If Not (var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale) Then
                        Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                        modbusReq.AppendChild(modbusSlaveItem)
                    End If
                End If
            End If
        Next

        '[DigIO]
        ' non variabile dei cpu
        ' aggiunge le variabili delle connessioni S7

        For Each conn In mParent.ConnessioniS7()
            For Each dataArea As S7.S7_DataArea In conn.DataAreas
                ' per ogni data area

                For Idx = 0 To dataArea.Variables.Count - 1

                    Dim var As ZNET.Variabili.Variable = dataArea.Variables.Item(Idx)

                    If var.Enabled AndAlso var.IsOPC Then
                        If Not (var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale) Then
                            Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                            modbusReq.AppendChild(modbusSlaveItem)
                        End If
                    End If
                Next
            Next
        Next
        '[fine DigIO]

        'Integrazione Bug #28109
        If mParent.IsRTU1 Then
            Dim rtu As Moduli.Modulo = mParent.ModuloRTU1
            For Idx As Integer = 0 To rtu.Variables.Count - 1
                Dim var As ZNET.Variabili.Variable = rtu.Variables(Idx)
                If var.Enabled Then

                    If var.IsOPC Then
                        If Not (var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale) Then
                            Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                            modbusReq.AppendChild(modbusSlaveItem)
                        End If
                    End If

                End If
            Next

        End If

        'end integrazione


        'add variable out
        For Each [mod] As ZNET.Moduli.Modulo In mParent.Moduli
            ' elabora i moduli della strada
            For Idx = 0 To [mod].Variables.Count - 1
                Dim var As ZNET.Variabili.Variable = [mod].Variables.Item(Idx)

                If var.Enabled Then

                    ' se serve allora mette la variabile nella FieldBusVar del modbusSlave
                    If var.IsOPC Then
                        If Not (var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale) Then
                            Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                            modbusReq.AppendChild(modbusSlaveItem)
                        End If
                    End If

                End If

            Next


        Next

        If tot = 0 Then
            Return Nothing
        Else
            attNbItem.Value = (tot + 1).ToString()

            Return modbusReq
        End If
    End Function

    ''' <summary>
    ''' Digital counterpart: collects digital variables of the parent, RTU1 and the modules, plus
    ''' their OPC bits; S7 variables are not included. tot starts at 0, so with no items it returns
    ''' Nothing. Example: a single bit at Offset 5 sets tot to 6 and nbitem to 7.
    ''' </summary>
    Private Function getModbusSlaveD(doc As XmlDocument) As XmlNode
        Dim modbusReq As XmlElement = doc.CreateElement("modbusreq")

        Dim att As XmlAttribute
        Dim attNbItem As XmlAttribute

        Dim tot As Integer = 0

        '---------------DUMMY_VALORE------------------
        'mettere nella connessione un DUMMY_VALORE
        'ATTRIBUTI
        att = doc.CreateAttribute("name")
        att.Value = "Modbus Slave Digital"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("mode")
        att.Value = "Holding Bits"
        modbusReq.Attributes.Append(att)

        att = doc.CreateAttribute("address")
        att.Value = "0"
        modbusReq.Attributes.Append(att)

        attNbItem = doc.CreateAttribute("nbitem")
        attNbItem.Value = tot.ToString()
        modbusReq.Attributes.Append(attNbItem)

        'add variable digitali

        For Idx As Integer = 0 To mParent.Variables.Count - 1
            Dim var As ZNET.Variabili.Variable = mParent.Variables.Item(Idx)

            If var.Enabled Then
                If var.IsOPC Then
                    If var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale Then
                        'Attenzione: one-bit variables can not be scaled

                        Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                        modbusReq.AppendChild(modbusSlaveItem)
                    End If
                End If
            End If
        Next

        'fine variabili digitali

        'aggiunta la possibilita' di aggiungere nelle variabili digitali
        'anche le variabili del firmware non presenti nel moduli perchè le digitali non possono
        'essere aggiunte nel DB per ora.

        If mParent.IsRTU1 Then
            Dim rtu As ZNET.Moduli.Modulo = mParent.ModuloRTU1
            'add variable 1-bit in
            For Idx As Integer = 0 To rtu.Variables.Count - 1
                Dim var As ZNET.Variabili.Variable = rtu.Variables.Item(Idx)
                If var.Enabled Then
                    If var.IsOPC Then
                        If var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale Then
                            Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)

                            modbusReq.AppendChild(modbusSlaveItem)
                        End If
                    End If
                End If

            Next

            'add bit
            For Idx As Integer = 0 To rtu.Bits.Count - 1
                Dim var As ZNET.Variabili.VariableBit = rtu.Bits.Item(Idx)

                If var.IsOK AndAlso var.IsOPC Then

                    Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                    modbusReq.AppendChild(modbusSlaveItem)
                End If
            Next
        End If
        ' fine della modifica
        For Each [mod] As ZNET.Moduli.Modulo In mParent.Moduli
            ' elabora i moduli della strada
            For Idx As Integer = 0 To [mod].Variables.Count - 1
                Dim var As ZNET.Variabili.Variable = [mod].Variables.Item(Idx)
                If var.Enabled Then
                    If var.IsOPC Then
                        If var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale Then
                            Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                            modbusReq.AppendChild(modbusSlaveItem)
                        End If
                    End If
                End If

            Next

            For Idx As Integer = 0 To [mod].Bits.Count - 1
                Dim var As ZNET.Variabili.VariableBit = [mod].Bits.Item(Idx)

                If var.IsOK AndAlso var.IsOPC Then

                    Dim modbusSlaveItem As XmlElement = getModbusSlaveItem(doc, var, tot)
                    modbusReq.AppendChild(modbusSlaveItem)
                End If
            Next

        Next

        If tot = 0 Then
            Return Nothing
        Else
            attNbItem.Value = (tot + 1).ToString()

            Return modbusReq
        End If
    End Function

    ''' <summary>
    ''' The offset attribute is the 1-based Offset minus one. The ByRef offset tracks the highest
    ''' last register reached: scaled variables count as two registers, others as NumeroRegistri.
    ''' Example: Offset 10, 3 registers, not scaled gives attribute 9, nbword 3, and raises the
    ''' running offset to 12 if it was lower. Mask is 0001 for digital and ffff otherwise.
    ''' </summary>
    Private Function getModbusSlaveItem(ByVal doc As XmlDocument, ByVal var As ZNET.Variabili.Variable, ByRef offset As Integer) As XmlElement
        Dim modbusItem As XmlElement = doc.CreateElement("modbusitem")

        Dim att As XmlAttribute
        att = doc.CreateAttribute("ope")
        att.Value = "Server"
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("offset")
        att.Value = (var.Offset - 1).ToString()
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("symbol")
        att.Value = var.Nome
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("nbword")
        If var.Scaled Then
            If var.Offset + 2 - 1 > offset Then
                offset = var.Offset + 2 - 1   'perche' offset e' 1 based (0 non va bene)
            End If
            att.Value = "2"
        Else
            If var.Offset + var.NumeroRegistri - 1 > offset Then
                offset = var.Offset + var.NumeroRegistri - 1   'perche' offset e' 1 based (0 non va bene)
            End If
            att.Value = var.NumeroRegistri.ToString()
        End If

        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("mask")
        If var.TipoDato = Landador.Utils.Formattazione.TipoDato.Digitale Then
            att.Value = "0001"
        Else
            att.Value = "ffff"
        End If
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("RangeHi")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("RangeLo")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("SigHi")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("SigLo")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        Return modbusItem
    End Function

    ''' <summary>
    ''' Always one word with mask 0001. The running offset becomes Offset + 1 when higher, one past
    ''' the bit's own register, whereas the Variable overload stops at the last register.
    ''' </summary>
    Private Function getModbusSlaveItem(ByVal doc As XmlDocument, ByVal var As ZNET.Variabili.VariableBit, ByRef offset As Integer) As XmlElement
        Dim modbusItem As XmlElement = doc.CreateElement("modbusitem")

        Dim att As XmlAttribute
        att = doc.CreateAttribute("ope")
        att.Value = "Server"
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("offset")
        att.Value = (var.Offset - 1).ToString()
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("symbol")
        att.Value = var.Nome
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("nbword")
        If var.Offset + 1 > offset Then
            offset = var.Offset + 1   'perche' offset e' 1 based (0 non va bene)
        End If
        att.Value = "1"
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("mask")
        att.Value = "0001"
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("RangeHi")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("RangeLo")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("SigHi")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        att = doc.CreateAttribute("SigLo")
        att.Value = String.Empty
        modbusItem.Attributes.Append(att)

        Return modbusItem
    End Function

    ''' <summary>
    ''' Writes SETONLINE as ConnIndirizzoTCP, a colon and StratonPort into the SETTINGS section of
    ''' K5dbxs.ini in the project subfolder; eseguibile holds that INI path. Example: port 502 gives
    ''' the address followed by ":502".
    ''' </summary>
    Public Sub UpdateAddress()
        Dim eseguibile As String = mParent.CartellaProgetto & mParent.NomeProgetto & "\K5dbxs.ini"
        Dim stratonIniFile As INI = New INI(eseguibile)
        stratonIniFile.LoadFile()
        stratonIniFile.Sezione = "SETTINGS"
        stratonIniFile.ScriviChiave("SETONLINE", mParent.ConnIndirizzoTCP & ":" & StratonPort.ToString)
        stratonIniFile.SaveFile()
        mParent.Log.WriteInfo(TestiNs.TestiLoc.Common.StratonIpAddressUpdated)
        mParent.Log.Flush()
    End Sub

#End Region 'Straton

#End Region ' "Public"

#End Region ' "Interface"

End Class
