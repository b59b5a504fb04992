' Holds the TWS5 target settings and the TWS-relative file paths, and generates the JMobile files
' for that target. The settings are stored partly in this object and partly in the owning TWS.
' ReadFromIni and WriteToIni move them to and from the TWS5 ini section. Znet2JMobile writes the
' protocol list and then the zGateway, UniGateway and VPN client files into the JMobile folder. It
' builds their text from the fork and map helpers, which number blocks through a shared running
' counter. VariablesPLC renders the TWS variables as a Codesys global variable list.
Option Strict On
Option Explicit On

Imports System.IO
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.TestiNs

Public Class Tws5Properties

#Region "field name costants"
    ''' <summary>
    ''' These certificate file names are appended directly to the parent's project folder by the
    ''' FileName* properties.
    ''' </summary>
    Public Const FILENAME_CA_CERT As String = "ca.crt"
    Public Const FILENAME_CLIENT_CERT As String = "client.crt"
    Public Const FILENAME_CLIENT_KEY As String = "client.key"

    Public Const FILENAME_VPNCLIENT As String = "vpnclient.exe"
    Public Const FILENAME_TAPCE As String = "tap-ce.dll"
    ''' <summary>
    ''' File name under which getClientCFG's text is written into the JMobile folder.
    ''' </summary>
    Public Const FILENAME_ClientCFG As String = "ClientCFG"

    ''' <summary>
    ''' Passed to AddModbusTCPServer as the highest Modbus slave address it serves.
    ''' </summary>
    Public Const MAX_MODBUS_SLAVE_ADDRESS As Integer = 254

    Public Const CODESYS_DIAG_OFFSET As Integer = 14336
    Public Const CODESYS_IN_OFFSET As Integer = 1024
    Public Const CODESYS_OUT_OFFSET As Integer = 1024
    ''' <summary>
    ''' Used only for area M in getMapCodesys, as the start of the mapped sub-range.
    ''' </summary>
    Public Const CODESYS_COIL_OFFSET As Integer = 10240
    Public Const CODESYS_MEMORY_ADDRESS As Integer = 251
    Public Const CODESYS_INPUT_ADDRESS As Integer = 252
    Public Const CODESYS_OUTPUT_ADDRESS As Integer = 253

    Public Const FILE_CODESYS As String = "Codesys\"
    Public Const CODESYS_IMPORT_FOLDER As String = "Import"
    Public Const CODESYS_EXPORT_FOLDER As String = "Export"

    Public Const CODESYS_PROJECT_EXT As String = ".pro"

    ''' <summary>
    ''' Same file name in both the Import and Export subfolders of the project folder.
    ''' </summary>
    Public Const PLC_CONFIGURATION_EXP As String = "PLC CONFIGURATION.EXP"

    ''' <summary>
    ''' Names of the two gateway configuration files written by Znet2JMobile.
    ''' </summary>
    Public Const FILENAME_ZGATEWAY As String = "zGateway.cfg"
    Public Const FILENAME_UNIGATEWAY As String = "UniGateway.cfg"
    Public Const FILENAME_PROTOCOLS As String = "protocols.xml"
    Public Const FILENAME_TAGS As String = "Tags.xml"
    Public Const FILENAME_SYSTEM_XML As String = "system.xml"
    Public Const FILENAME_DIALUPOPTIONS As String = "dialupoptions.xml"

    ''' <summary>
    ''' Prefix for the _IO.EXP and _PLC.EXP file names in the Import folder.
    ''' </summary>
    Public Const ZNET_VARIABLES As String = "ZNET_VARIABLES"
    Public Const CPU_ErrorReport_dummy As String = "CPU_ErrorReport_dummy"

#End Region
#Region "ini name costants"

    ''' <summary>
    ''' Every key below is read and written inside this section; ReadFromIni and WriteToIni switch
    ''' to it and then switch back.
    ''' </summary>
    Private Const sezTWS5 As String = "TWS5"
    ''' <summary>
    ''' These key strings are the on-disk names, so renaming one makes existing ini files fall back
    ''' to the defaults in ReadFromIni.
    ''' </summary>
    Private Const chModbusSlaveTcpPort As String = "ModbusSlaveTcpPort"

    Private Const chAdminUser As String = "AdminUser"
    Private Const chAdminPassword As String = "AdminPassword"
    Private Const chGuestUser As String = "GuestUser"
    Private Const chGuestPassword As String = "GuestPassword"

    Private Const chNTP As String = "NTP"
    Private Const chPrimaryNTPServer As String = "PrimaryNTPServer"
    Private Const chSecondaryNTPServer As String = "SecondaryNTPServer"
    Private Const chTimeZone As String = "TimeZone"

    Private Const chPPP As String = "PPP"
    Private Const chPPPSerialPort As String = "PPPSerialPort"
    Private Const chGprsApn As String = "GprsApn"
    Private Const chGprsUser As String = "GprsUser"
    Private Const chGprsPassword As String = "GprsPassword"

    Private Const chVPN As String = "VPN"
    Private Const chVpnServer As String = "VpnServer"
    Private Const chVpnPort As String = "VpnPort"

    Private Const chSyslog As String = "Syslog"
    Private Const chSyslogAddress As String = "SyslogAddress"

#End Region

#Region "properties"
    ''' <summary>
    ''' Owning TWS, set once by the constructor; several properties read or write its members
    ''' instead of keeping their own copy.
    ''' </summary>
    Private mParent As TWS

    ''' <summary>
    ''' Credential fields held only here and persisted through the TWS5 ini section.
    ''' </summary>
    Private mAdminUser As String
    Private mAdminPassword As String
    Private mGuestUser As String
    Private mGuestPassword As String

    ''' <summary>
    ''' Paths are built by plain concatenation, so CartellaProgetto must already end with a
    ''' separator for the file to land inside that folder.
    ''' </summary>
    Public ReadOnly Property FileNameCaCertificate() As String
        Get
            Return mParent.CartellaProgetto & FILENAME_CA_CERT
        End Get
    End Property

    Public ReadOnly Property FileNameClientCertificate() As String
        Get
            Return mParent.CartellaProgetto & FILENAME_CLIENT_CERT
        End Get
    End Property
    Public ReadOnly Property FileNameClientKey() As String
        Get
            Return mParent.CartellaProgetto & FILENAME_CLIENT_KEY
        End Get
    End Property


    ''' <summary>
    ''' Stored on the parent as IndirizzoTCP, so changing it here changes the TWS itself.
    ''' </summary>
    Public Property IpAddress() As String
        Get
            Return mParent.IndirizzoTCP
        End Get
        Set(ByVal value As String)
            mParent.IndirizzoTCP = value
        End Set
    End Property

    Public Property ModbusSlaveTcpPort() As Integer
        Get
            Return mParent.ModbusSlaveTcpPort
        End Get
        Set(ByVal value As Integer)
            mParent.ModbusSlaveTcpPort = value
        End Set
    End Property

    Public Property AdminUser() As String
        Get
            Return mAdminUser
        End Get
        Set(ByVal value As String)
            mAdminUser = value
        End Set
    End Property

    Public Property AdminPassword() As String
        Get
            Return mAdminPassword
        End Get
        Set(ByVal value As String)
            mAdminPassword = value
        End Set
    End Property

    Public Property GuestUser() As String
        Get
            Return mGuestUser
        End Get
        Set(ByVal value As String)
            mGuestUser = value
        End Set
    End Property

    Public Property GuestPassword() As String
        Get
            Return mGuestPassword
        End Get
        Set(ByVal value As String)
            mGuestPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Returns empty when no project file is set; otherwise it keeps the folder and base name and
    ''' swaps the extension, e.g. plant.xyz becomes plant.pro.
    ''' </summary>
    Public ReadOnly Property FileProgettoCodesys() As String
        Get
            If String.IsNullOrEmpty(mParent.FileProgetto) Then Return String.Empty
            Return Path.ChangeExtension(mParent.FileProgetto, CODESYS_PROJECT_EXT)
        End Get
    End Property

    ''' <summary>
    ''' The empty check looks at FileProgetto, yet the path is built from CartellaProgetto, so with
    ''' no project file this returns empty even if a folder is known.
    ''' </summary>
    Public ReadOnly Property PLC_CONFIGURATION_Import_File() As String
        Get
            If String.IsNullOrEmpty(mParent.FileProgetto) Then Return String.Empty
            Return mParent.CartellaProgetto & CODESYS_IMPORT_FOLDER & "\" & PLC_CONFIGURATION_EXP
        End Get
    End Property

    Public ReadOnly Property PLC_CONFIGURATION_Export_File() As String
        Get
            If String.IsNullOrEmpty(mParent.FileProgetto) Then Return String.Empty
            Return mParent.CartellaProgetto & CODESYS_EXPORT_FOLDER & "\" & PLC_CONFIGURATION_EXP
        End Get
    End Property

    ''' <summary>
    ''' For example, this gives &lt;project folder&gt;Import\ZNET_VARIABLES_IO.EXP; the _PLC variant
    ''' below differs only in the suffix.
    ''' </summary>
    Public ReadOnly Property ZNET_IO_VARIABLES_File() As String
        Get
            If String.IsNullOrEmpty(mParent.FileProgetto) Then Return String.Empty
            Return mParent.CartellaProgetto & CODESYS_IMPORT_FOLDER & "\" & ZNET_VARIABLES & "_IO.EXP"
        End Get
    End Property

    Public ReadOnly Property ZNET_PLC_VARIABLES_File() As String
        Get
            If String.IsNullOrEmpty(mParent.FileProgetto) Then Return String.Empty
            Return mParent.CartellaProgetto & CODESYS_IMPORT_FOLDER & "\" & ZNET_VARIABLES & "_PLC.EXP"
        End Get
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

    ''' <summary>
    ''' Kept as the raw integer read from the ini; nothing here converts it.
    ''' </summary>
    Private mTimeZone As Integer
    Public Property TimeZone() As Integer
        Get
            Return mTimeZone
        End Get
        Set(ByVal value As Integer)
            mTimeZone = value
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

    Private mPPPSerialPort As Integer
    Public Property PPPSerialPort() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
            mPPPSerialPort = value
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

    Private mVPN As Boolean
    Public Property VPN() As Boolean
        Get
            Return mVPN
        End Get
        Set(ByVal value As Boolean)
            mVPN = value
        End Set
    End Property

    Private mVpnServer As String
    Public Property VpnServer() As String
        Get
            Return mVpnServer
        End Get
        Set(ByVal value As String)
            mVpnServer = value
        End Set
    End Property

    ''' <summary>
    ''' Held as UShort, so it fits a 0..65535 port; the ini round trip goes through Integer.
    ''' </summary>
    Private mVpnPort As UShort
    Public Property VpnPort() As UShort
        Get
            Return mVpnPort
        End Get
        Set(ByVal value As UShort)
            mVpnPort = value
        End Set
    End Property

    Private mSyslog As Boolean
    Public Property Syslog() As Boolean
        Get
            Return mSyslog
        End Get
        Set(ByVal value As Boolean)
            mSyslog = value
        End Set
    End Property

    Private mSyslogAddress As String
    Public Property SyslogAddress() As String
        Get
            Return mSyslogAddress
        End Get
        Set(ByVal value As String)
            mSyslogAddress = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Friend, so only this assembly can create the object and bind it to its TWS.
    ''' </summary>
    Friend Sub New(ByVal t As TWS)
        mParent = t
    End Sub

#Region "metodi sincronizzazione"

    ''' <summary>
    ''' Loads every TWS5 setting, using the supplied default for each key that is absent, and
    ''' returns without doing anything when ini is Nothing.
    ''' </summary>
    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI)
        If ini Is Nothing Then Return
        Dim oldsez As String = ini.Sezione
        ini.Sezione = sezTWS5

        ' Assigned through the property, so the value lands on the parent TWS rather than in this
        ' object.
        Me.ModbusSlaveTcpPort = ini.LeggiChiave(chModbusSlaveTcpPort, 502)

        mAdminUser = ini.LeggiChiave(chAdminUser, "admin")
        mAdminPassword = ini.LeggiChiave(chAdminPassword, "admin")
        mGuestUser = ini.LeggiChiave(chGuestUser, "user")
        mGuestPassword = ini.LeggiChiave(chGuestPassword, "user")

        mNTP = ini.LeggiChiave(chNTP, True)
        mPrimaryNTPServer = ini.LeggiChiave(chPrimaryNTPServer, "192.168.90.1")
        mSecondaryNTPServer = ini.LeggiChiave(chSecondaryNTPServer, "192.168.90.1")
        mTimeZone = ini.LeggiChiave(chTimeZone, 13)

        mPPP = ini.LeggiChiave(chPPP, False)
        mPPPSerialPort = ini.LeggiChiave(chPPPSerialPort, 0)
        mGprsApn = ini.LeggiChiave(chGprsApn, "ibox.tim.it")
        mGprsUser = ini.LeggiChiave(chGprsUser, "user")
        mGprsPassword = ini.LeggiChiave(chGprsPassword, "pass")

        mVPN = ini.LeggiChiave(chVPN, False)
        mVpnServer = ini.LeggiChiave(chVpnServer, "192.168.90.1")
        ' The value is read as Integer and then narrowed; with default overflow checking, a stored
        ' value outside 0..65535 throws OverflowException here.
        mVpnPort = CType(ini.LeggiChiave(chVpnPort, 1194), UShort)

        mSyslog = ini.LeggiChiave(chSyslog, False)
        mSyslogAddress = ini.LeggiChiave(chSyslogAddress, String.Empty)

        ' Restores the caller's section so that later reads by the caller are unaffected.
        ini.Sezione = oldsez
    End Sub

    ''' <summary>
    ''' Mirror of ReadFromIni: the same keys in the same section, with the caller's section restored
    ''' at the end.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI)
        If ini Is Nothing Then Return
        Dim oldsez As String = ini.Sezione
        ini.Sezione = sezTWS5

        ini.ScriviChiave(chModbusSlaveTcpPort, Me.ModbusSlaveTcpPort)

        ini.ScriviChiave(chAdminUser, mAdminUser)
        ini.ScriviChiave(chAdminPassword, mAdminPassword)
        ini.ScriviChiave(chGuestUser, mGuestUser)
        ini.ScriviChiave(chGuestPassword, mGuestPassword)

        ini.ScriviChiave(chNTP, mNTP)
        ini.ScriviChiave(chPrimaryNTPServer, mPrimaryNTPServer)
        ini.ScriviChiave(chSecondaryNTPServer, mSecondaryNTPServer)
        ini.ScriviChiave(chTimeZone, mTimeZone)

        ini.ScriviChiave(chPPP, mPPP)
        ini.ScriviChiave(chPPPSerialPort, mPPPSerialPort)
        ini.ScriviChiave(chGprsApn, mGprsApn)
        ini.ScriviChiave(chGprsUser, mGprsUser)
        ini.ScriviChiave(chGprsPassword, mGprsPassword)

        ini.ScriviChiave(chVPN, mVPN)
        ini.ScriviChiave(chVpnServer, mVpnServer)
        ' Widened to Integer, matching the Integer default that ReadFromIni uses for this key.
        ini.ScriviChiave(chVpnPort, CInt(mVpnPort))

        ini.ScriviChiave(chSyslog, mSyslog)
        ini.ScriviChiave(chSyslogAddress, mSyslogAddress)

        ini.Sezione = oldsez
    End Sub
#End Region

    ''' <summary>
    ''' Left-pads nothing and truncates nothing: "abc" becomes "abc" plus 17 spaces, then a space,
    ''' the comment and CRLF; values of 20 characters or more are kept whole.
    ''' </summary>
    Private Function formatRow(ByVal value As String, ByVal comment As String) As String
        Return value.PadRight(20) & " " & comment & vbCrLf
    End Function

#Region "JMobile"

    ''' <summary>
    ''' Creates the JMobile folder only when it does not exist and logs only in that case; an
    ''' existing folder is left untouched.
    ''' </summary>
    Public Sub CopyEmptyProject()
        Dim folder As String = Me.JMobileFolder
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
            mParent.Log.WriteInfo("Empty project copied.")
            mParent.Log.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the folder recursively when present, and logs and flushes even when there was
    ''' nothing to delete.
    ''' </summary>
    Public Sub DeleteProject()
        Dim folder As String = Me.JMobileFolder
        If Directory.Exists(folder) Then
            Directory.Delete(folder, True)
        End If
        mParent.Log.WriteInfo("Project deleted.")
        mParent.Log.Flush()
    End Sub

    ''' <summary>
    ''' Built by concatenation, so CartellaProgetto needs a trailing separator; the result itself
    ''' ends with one so file names can be appended.
    ''' </summary>
    Public ReadOnly Property JMobileFolder() As String
        Get
            Return mParent.CartellaProgetto & "JMobile\"
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the JMobile output from current settings. The protocols file is written first, then
    ''' the three text configs, each of which overwrites by name and is logged after writing.
    ''' </summary>
    Public Sub Znet2JMobile()
        mParent.Log.WriteInfo("Start updating JMobile file.")
        Dim folder As String = Me.JMobileFolder

        ' Protocols are added in a fixed order: Codesys, then the Modbus TCP server, then one
        ' Modbus RTU entry per serial.
        Dim protocols As New ZNET.TWS5.protocols
        protocols.AddCodesys()
        protocols.AddModbusTCPServer(MAX_MODBUS_SLAVE_ADDRESS, mParent.ModbusSlaveTcpPort)

        Dim s As TWS.SerialTWS
        ' Every serial is added here, whereas getzGatewayConfig emits forks and maps only for
        ' MasterModbus serials.
        For Each s In mParent.Serials
            protocols.AddModbusRTU(mParent, s)
        Next

        protocols.WriteToFile(folder)

        FileUtils.WriteToFile(getzGatewayConfig(), folder & FILENAME_ZGATEWAY, True)
        mParent.Log.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith(FILENAME_ZGATEWAY))

        FileUtils.WriteToFile(getUniGatewayConfig(), folder & FILENAME_UNIGATEWAY, True)
        mParent.Log.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith(FILENAME_UNIGATEWAY))

        FileUtils.WriteToFile(getClientCFG(), folder & FILENAME_ClientCFG, True)
        mParent.Log.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith(FILENAME_ClientCFG))

    End Sub

    ''' <summary>
    ''' One map block sending map n to protocol n+2 (map 1 goes to prot3), with the four fields
    ''' copied unchanged.
    ''' </summary>
    Private Function getzMap(ByVal map As Integer) As String
        Dim str As String = "map map" & map & vbCrLf
        str &= "{" & vbCrLf
        str &= "protocol prot" & map + 2 & " // select MRTU" & vbCrLf
        str &= "field_1 copy field_1 // node on MRTU 1" & vbCrLf
        str &= "field_2 copy field_2 // memtype the same" & vbCrLf
        str &= "field_3 copy field_3 // offset the same" & vbCrLf
        str &= "field_4 copy field_4 // data type the same" & vbCrLf
        str &= "}" & vbCrLf
        str &= vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Same as getzMap except for the field_3 line.
    ''' </summary>
    Private Function getUniMap(ByVal map As Integer) As String
        Dim str As String = "map map" & map & vbCrLf
        str &= "{" & vbCrLf
        str &= "protocol prot" & map + 2 & " // select MRTU" & vbCrLf
        str &= "field_1 copy field_1 // node on MRTU 1" & vbCrLf
        str &= "field_2 copy field_2 // memtype the same" & vbCrLf
        str &= "field_3 addOffset field_3 1 // offset is +1" & vbCrLf
        str &= "field_4 copy field_4 // data type the same" & vbCrLf
        str &= "}" & vbCrLf
        str &= vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Fork block selecting field_1 values in the inclusive range firstAddress..lastAddress for map
    ''' number map.
    ''' </summary>
    Private Function getForkMap(ByVal map As Integer, ByVal firstAddress As Integer, ByVal lastAddress As Integer) As String
        Dim str As String = "fork map" & map & vbCrLf
        str &= "{" & vbCrLf
        str &= "field_1 fromRange (" & firstAddress & "," & lastAddress & ") " & vbCrLf
        str &= "}" & vbCrLf
        str &= vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Emits two forks for the same address range, numbered map and map+1, one for OUTP and one for
    ''' HREG; callers therefore advance their counter by 2.
    ''' </summary>
    Private Function getForkMapCodesys(ByVal map As Integer, ByVal firstAddress As Integer, ByVal lastAddress As Integer) As String
        Dim str As String = String.Empty
        str &= "// selects OUTP" & vbCrLf
        str &= "fork map" & map & vbCrLf
        str &= "{" & vbCrLf
        str &= "field_1 fromRange (" & firstAddress & "," & lastAddress & ") " & vbCrLf
        str &= "field_2 fromSet (OUTP)" & vbCrLf
        str &= "}" & vbCrLf
        str &= vbCrLf

        str &= "// selects HREG" & vbCrLf
        str &= "fork map" & map + 1 & vbCrLf
        str &= "{" & vbCrLf
        str &= "field_1 fromRange (" & firstAddress & "," & lastAddress & ") " & vbCrLf
        str &= "field_2 fromSet (HREG)" & vbCrLf
        str &= "}" & vbCrLf
        str &= vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Emits the pair of maps numbered map and map+1 that send to prot1: the first for the OUTP
    ''' set, the second for HREG. They must use the same numbers as the matching getForkMapCodesys
    ''' call.
    ''' </summary>
    Private Function getMapCodesys(ByVal map As Integer, ByVal areaCodesys As TWS5.AreaCodesys, ByVal isUni As Boolean) As String
        Dim str As String = String.Empty
        Dim rangeOffset As Integer = 0
        If areaCodesys = Tws5.AreaCodesys.M Then rangeOffset = CODESYS_COIL_OFFSET
        Dim uni As String
        ' isUni=True gives "0" and False gives "1"; it becomes both the first mapSubRange argument
        ' and the last digit of the compute constant.
        If isUni Then uni = "0" Else uni = "1"

        str &= "// map to CDSI" & vbCrLf
        str &= "map map" & map & vbCrLf
        str &= "{" & vbCrLf
        str &= "protocol prot1 // select CDSI" & vbCrLf
        str &= "field_1 mapString field_2 (OUTP=" & areaCodesys.ToString & ") " & vbCrLf
        ' For area M this yields "(1, 1, 10240, 8)" and the trailing note "MW5120", because 10240
        ' \ 2 = 5120.
        str &= "field_2 mapSubRange field_3 (" & uni & ", 1, " & rangeOffset & ", 8) // map OUTP bits into 'M a.b' bits, starting from MW" & rangeOffset \ 2 & vbCrLf
        str &= "field_3 copy field_4 // data type the same" & vbCrLf
        str &= "}" & vbCrLf

        str &= "// map to CDSI" & vbCrLf
        str &= "map map" & map + 1 & vbCrLf
        str &= "{" & vbCrLf
        str &= "protocol prot1 // select CDSI" & vbCrLf
        str &= "field_1 mapString field_2 (HREG=" & areaCodesys.ToString & ") " & vbCrLf
        ' The digit is appended to the text, not added: isUni=False gives "-400001" and True gives
        ' "-400000".
        str &= "field_2 compute field_3 (-40000" & uni & ", 2, 0) // compute value (input-40000" & uni & ") * 2 + 0 " & vbCrLf
        str &= "field_3 copy field_4 // data type the same" & vbCrLf
        str &= "}" & vbCrLf

        Return str
    End Function

    ''' <summary>
    ''' Collects all forks and all maps separately and returns forks first, each group under its own
    ''' header comment.
    ''' </summary>
    Private Function getzGatewayConfig() As String
        Dim retFork As String = "// fork for the MRTU protocol" & vbCrLf
        Dim count As Integer = 1

        Dim retMap As String = "// map for conversion to the MRTU protocol" & vbCrLf
        Dim s As TWS.SerialTWS

        For Each s In mParent.Serials
            ' Only MasterModbus serials take a number; with two such serials the numbers are 1 and
            ' 2, and the Codesys blocks then use 3/4, 5/6 and 7/8.
            If s.Task = TWS.SerialTask.MasterModbus Then
                retFork &= getForkMap(count, s.FirstSlave, s.LastSlave)
                retMap &= getzMap(count)
                count += 1
            End If
        Next
        ' The Codesys forks and maps always follow the serial ones, so their numbers depend on how
        ' many MasterModbus serials exist.
        retFork &= getForkMapCodesys(count, CODESYS_MEMORY_ADDRESS, CODESYS_MEMORY_ADDRESS)
        retMap &= getMapCodesys(count, Tws5.AreaCodesys.M, False) & vbCrLf
        ' Skips two numbers because each Codesys call consumed map and map+1.
        count += 2
        retFork &= getForkMapCodesys(count, CODESYS_INPUT_ADDRESS, CODESYS_INPUT_ADDRESS)
        retMap &= getMapCodesys(count, Tws5.AreaCodesys.I, False) & vbCrLf
        count += 2
        retFork &= getForkMapCodesys(count, CODESYS_OUTPUT_ADDRESS, CODESYS_OUTPUT_ADDRESS)
        retMap &= getMapCodesys(count, Tws5.AreaCodesys.Q, False) & vbCrLf
        count += 2

        Return retFork & retMap
    End Function

    ''' <summary>
    ''' Has no serial blocks; it contains only the three Codesys fork/map pairs in uni form.
    ''' </summary>
    Private Function getUniGatewayConfig() As String
        Dim retFork As String = "// fork for the MRTU protocol" & vbCrLf
        Dim count As Integer = 1
        retFork &= getForkMapCodesys(count, CODESYS_MEMORY_ADDRESS, CODESYS_MEMORY_ADDRESS)
        count += 2
        retFork &= getForkMapCodesys(count, CODESYS_INPUT_ADDRESS, CODESYS_INPUT_ADDRESS)
        count += 2
        retFork &= getForkMapCodesys(count, CODESYS_OUTPUT_ADDRESS, CODESYS_OUTPUT_ADDRESS)
        count += 2

        Dim retMap As String = "// map for conversion to the MRTU protocol" & vbCrLf
        ' Reset so that the maps reuse the fork numbers 1/2 (M), 3/4 (I) and 5/6 (Q).
        count = 1
        retMap &= getMapCodesys(count, Tws5.AreaCodesys.M, True) & vbCrLf
        count += 2
        retMap &= getMapCodesys(count, Tws5.AreaCodesys.I, True) & vbCrLf
        count += 2
        retMap &= getMapCodesys(count, Tws5.AreaCodesys.Q, True) & vbCrLf
        count += 2

        Return retFork & retMap
    End Function

    ''' <summary>
    ''' Like the serial part of getzGatewayConfig, but it removes the parent's SlaveAddressTCP from
    ''' each MasterModbus serial's slave range and uses getUniMap.
    ''' </summary>
    Private Function getUniGatewayConfigSlave() As String
        Dim retFork As String = "// fork for the MRTU protocol" & vbCrLf
        Dim count As Integer = 1

        Dim retMap As String = "// map for conversion to the MRTU protocol" & vbCrLf
        Dim s As TWS.SerialTWS

        For Each s In mParent.Serials
            If s.Task = TWS.SerialTask.MasterModbus Then
                ' A single-slave range that equals the TCP slave address emits nothing, but count
                ' still advances below, so the next serial's number skips one.
                If s.FirstSlave = s.LastSlave Then
                    If mParent.SlaveAddressTCP <> s.FirstSlave Then
                        retFork &= getForkMap(count, s.FirstSlave, s.LastSlave)
                        retMap &= getUniMap(count)
                    End If
                Else
                    ' If the TCP address is at an end of the range, that end is trimmed; for
                    ' example, range 1..10 with TCP address 1 gives a fork 2..10.
                    If mParent.SlaveAddressTCP = s.FirstSlave Then
                        retFork &= getForkMap(count, s.FirstSlave + 1, s.LastSlave)
                    ElseIf mParent.SlaveAddressTCP = s.LastSlave Then
                        retFork &= getForkMap(count, s.FirstSlave, s.LastSlave - 1)
                    ElseIf mParent.SlaveAddressTCP > s.FirstSlave AndAlso mParent.SlaveAddressTCP < s.LastSlave Then
                        ' Splits around the TCP address; for example, 1..10 with address 5 gives
                        ' forks 1..4 and 6..10, both under the same map number.
                        retFork &= getForkMap(count, s.FirstSlave, mParent.SlaveAddressTCP - 1)
                        retFork &= getForkMap(count, mParent.SlaveAddressTCP + 1, s.LastSlave)
                    Else
                        retFork &= getForkMap(count, s.FirstSlave, s.LastSlave)
                    End If
                    retMap &= getUniMap(count)
                End If
                ' Advances once per MasterModbus serial, whatever was emitted.
                count += 1
            End If
        Next

        Return retFork & retMap
    End Function


    ''' <summary>
    ''' Builds the VPN client configuration text: server and port come from the VPN settings, and
    ''' lines starting with # are left as inactive directives.
    ''' </summary>
    Private Function getClientCFG() As String
        Dim ris As String
        ris = "remote " & mVpnServer.ToString & " " & mVpnPort.ToString & " udp" & ControlChars.NewLine
        ris &= "#tcp-client" & ControlChars.NewLine
        ris &= "persist-key" & ControlChars.NewLine
        ris &= "tls-client" & ControlChars.NewLine
        ris &= "tls-timeout 15" & ControlChars.NewLine
        ris &= "#hand-window 120" & ControlChars.NewLine
        ris &= "#tun-mtu 1400" & ControlChars.NewLine
        ris &= "#comp-lzo" & ControlChars.NewLine
        ris &= "#mssfix" & ControlChars.NewLine
        ris &= "pull" & ControlChars.NewLine
        ' Certificate paths are fixed device-side paths, independent of the local
        ' FileNameCaCertificate, FileNameClientCertificate and FileNameClientKey paths.
        ris &= "ca /Flash/vpn/ca.crt" & ControlChars.NewLine
        ris &= "cert /Flash/vpn/client.crt" & ControlChars.NewLine
        ris &= "key /Flash/vpn/client.key" & ControlChars.NewLine
        ris &= "dev tap" & ControlChars.NewLine
        ris &= "persist-tun" & ControlChars.NewLine
        ris &= "#cipher none" & ControlChars.NewLine
        ris &= "nobind" & ControlChars.NewLine
        ris &= "verb 0" & ControlChars.NewLine
        ris &= "service closevpn 1" & ControlChars.NewLine
        Return ris
    End Function

#End Region

    ''' <summary>
    ''' Rebuilt on every read, so the build-time line differs between calls.
    ''' </summary>
    Public ReadOnly Property VariablesPLC() As String
        Get
            Dim retStr As String = "(* @GLOBAL_VARIABLE_LIST := 'ZNET_PLC_VARIABLES' *)" & vbCrLf
            retStr &= "(******************************************************)" & vbCrLf
            retStr &= "(*                  ZNET PLC VARIABLES                 *)" & vbCrLf
            retStr &= "(******************************************************)" & vbCrLf

            retStr &= vbCrLf
            ' The timestamp is padded to 34 characters to keep the closing "*)" aligned with the
            ' banner above.
            retStr &= "(* Build Date/Time: " & Now.ToString("G").PadRight(34) & "*)" & vbCrLf
            retStr &= vbCrLf

            retStr &= "VAR_GLOBAL" & vbCrLf
            retStr &= vbCrLf
            Dim var As ZNET.Variabili.Variable
            ' Four passes over the same list place BOOL declarations before all other types, first
            ' for non-retain and then for retain variables; list order is kept within each group.
            For Each var In mParent.Variables
                If Not var.Retain AndAlso var.TipoDato = Variabili.TipiDatoVar.BOOL Then retStr &= var.GetCodesysDeclaration()
            Next
            retStr &= vbCrLf
            For Each var In mParent.Variables
                If Not var.Retain AndAlso var.TipoDato <> Variabili.TipiDatoVar.BOOL Then retStr &= var.GetCodesysDeclaration()
            Next
            retStr &= vbCrLf
            retStr &= "END_VAR" & vbCrLf
            retStr &= vbCrLf

            ' Retain variables go in a separate VAR_GLOBAL RETAIN block using the same BOOL-first
            ' ordering.
            retStr &= "VAR_GLOBAL RETAIN" & vbCrLf
            retStr &= vbCrLf
            For Each var In mParent.Variables
                If var.Retain AndAlso var.TipoDato = Variabili.TipiDatoVar.BOOL Then retStr &= var.GetCodesysDeclaration()
            Next
            retStr &= vbCrLf
            For Each var In mParent.Variables
                If var.Retain AndAlso var.TipoDato <> Variabili.TipiDatoVar.BOOL Then retStr &= var.GetCodesysDeclaration()
            Next
            retStr &= vbCrLf
            retStr &= "END_VAR" & vbCrLf
            retStr &= vbCrLf
            retStr &= "(* @OBJECT_END := 'ZNET_PLC_VARIABLES' *)" & vbCrLf
            retStr &= "(* @CONNECTIONS := Global_Variables *)" & vbCrLf
            Return retStr
        End Get
    End Property

End Class
