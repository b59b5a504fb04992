' Holds the TWS network settings and moves them to and from a Landador INI file. These cover the
' tunnel with its ten protocol slots and two DNS servers, the ports, Modbus TCP, the six
' user/password pairs of Security and the PPP link of OptionsPPP. Each INI read or write routine
' saves the INI's current section, switches to its own and restores the old one at the end, so
' callers can chain them on one INI object in any order. Security and OptionsPPP keep a reference
' to the owning TWS, and OptionsPPP takes its Secrets list and its TCP address from there.
' Security.PASSINI, OptionsPPP.FileOptions and FileSecrets also turn the same values into plain
' text.
Imports Landador.Configurazione
Imports Microsoft.VisualBasic.ControlChars

''' <summary>
''' Parametri di rete del TWS della versione precedente (tunnel, porte, PPP e i suoi secrets, profiler,
''' sicurezza, Modbus TCP): le finestre frmTWS, ctlTWSNetwork e ctlTunnelProtocol li leggono e li scrivono.
''' </summary>
Partial Public Class TWS

#Region " Rete "

    ''' <summary>
    ''' Section and key names under which the values of this region are stored in the INI file.
    ''' </summary>
    Private Const sezUtentiPPP As String = "UtentiPPP"
    Private Const chPortIsaGraf As String = "PortIsaGraf"
    Private Const chProfilerFlags As String = "ProfilerFlags"
    Private Const chIICFreq As String = "IICFreq"
    Private Const chEnableModbusTCP1 As String = "EnableModbusTCP1"
    Private Const chEnableModbusTCP2 As String = "EnableModbusTCP2"
    Private Const chEnableModbusTCP3 As String = "EnableModbusTCP3"
    Private Const chModbusTCPPort1 As String = "ModbusTCPPort1"
    Private Const chModbusTCPPort2 As String = "ModbusTCPPort2"
    Private Const chModbusTCPPort3 As String = "ModbusTCPPort3"
    Private Const chTimeoutModbusTCP1 As String = "TimeoutModbusTCP1"
    Private Const chTimeoutModbusTCP2 As String = "TimeoutModbusTCP2"
    Private Const chTimeoutModbusTCP3 As String = "TimeoutModbusTCP3"
    Private Const chSlaveAddress As String = "SlaveAddress"

    ' parametri di inizializzazione del master 
    Private mIICFreq As Integer = 10
    Private mProfilerFlags As Integer

    ''' <summary>
    ''' One slot per EnumVarTWS value, since the upper bound is count minus one. VarTWS indexes the
    ''' array directly with the enum value, so this works only while the enum values run from 0 to
    ''' count-1 without gaps. A value outside that range throws IndexOutOfRangeException.
    ''' </summary>
    Private mVarTWS() As Integer = New Integer([Enum].GetValues(GetType(EnumVarTWS)).Length - 1) {}
    Private mPortHTTP As Integer
    Private mPortFTP As Integer
    Private mPortIsaGraf As Integer
    ''' <summary>
    ''' Both helpers get Me as parent at construction. OptionsPPP later reads mParent.Secrets and
    ''' mParent.mIndirizzoTCP, so they must belong to this TWS.
    ''' </summary>
    Private mSicurezza As Security = New Security(Me)
    Private mPPP As OptionsPPP = New OptionsPPP(Me)

    ' fill from config file
    Private mEnableModbusTCP1 As Boolean
    Private mEnableModbusTCP2 As Boolean
    Private mEnableModbusTCP3 As Boolean
    Private mModbusTCPPort1 As Integer
    Private mModbusTCPPort2 As Integer
    Private mModbusTCPPort3 As Integer
    Private mSlaveAddress As Integer
    Private mTimeoutModbusTCP1 As Integer
    Private mTimeoutModbusTCP2 As Integer
    Private mTimeoutModbusTCP3 As Integer

    ''' <summary>
    ''' The setter stores whatever object it is given. The replacement keeps the parent it was built
    ''' with, because Security's constructor is Friend and sets the parent only there.
    ''' </summary>
    Public Property Sicurezza() As TWS.Security
        Get
            Return mSicurezza
        End Get
        Set(ByVal value As TWS.Security)
            mSicurezza = value
        End Set
    End Property


    Private mTunnelEnabled As Boolean
    Public Property TunnelEnabled() As Boolean
        Get
            Return mTunnelEnabled
        End Get
        Set(ByVal value As Boolean)
            mTunnelEnabled = value
        End Set
    End Property

    Private mTunnelName As String = String.Empty
    Public Property TunnelName() As String
        Get
            Return mTunnelName
        End Get
        Set(ByVal value As String)
            mTunnelName = value
        End Set
    End Property

    Private mTunnelAddress As String = String.Empty
    Public Property TunnelAddress() As String
        Get
            Return mTunnelAddress
        End Get
        Set(ByVal value As String)
            mTunnelAddress = value
        End Set
    End Property

    ''' <summary>
    ''' 3535 is also the fallback tunnelReadFromIni uses when the Port key is missing, so a new TWS
    ''' and one read from an INI without that key agree.
    ''' </summary>
    Private mTunnelPort As Integer = 3535
    Public Property TunnelPort() As Integer
        Get
            Return mTunnelPort
        End Get
        Set(ByVal value As Integer)
            mTunnelPort = value
        End Set
    End Property

    ''' <summary>
    ''' Same default, 300, as the TimeoutWaitingPing fallback in tunnelReadFromIni.
    ''' </summary>
    Private mTunnelTimeoutWaitingPing As Integer = 300
    Public Property TunnelTimeoutWaitingPing() As Integer
        Get
            Return mTunnelTimeoutWaitingPing
        End Get
        Set(ByVal value As Integer)
            mTunnelTimeoutWaitingPing = value
        End Set
    End Property

    ''' <summary>
    ''' Number of protocol slots. The INI read and write loops run from 0 to NUM_TUNNEL_PROTOCOLS -
    ''' 1 and address each slot by index.
    ''' </summary>
    Public Const NUM_TUNNEL_PROTOCOLS As Integer = 10
    Private mTunnelProtocols As List(Of TunnelProtocol)
    ''' <summary>
    ''' Built lazily on first access with NUM_TUNNEL_PROTOCOLS empty TunnelProtocol objects. The
    ''' read and write loops index slots 0 to 9, so the list must keep at least that many entries.
    ''' Callers receive the list itself, and changes through it are what tunnelWriteToIni saves.
    ''' </summary>
    Public ReadOnly Property TunnelProtocols() As List(Of TunnelProtocol)
        Get
            If mTunnelProtocols Is Nothing Then
                mTunnelProtocols = New List(Of TunnelProtocol)
                For index As Integer = 0 To NUM_TUNNEL_PROTOCOLS - 1
                    mTunnelProtocols.Add(New TunnelProtocol)
                Next
            End If
            Return mTunnelProtocols
        End Get
    End Property

    Private mTunnelDNS1 As String = String.Empty
    Public Property TunnelDNS1() As String
        Get
            Return mTunnelDNS1
        End Get
        Set(ByVal value As String)
            mTunnelDNS1 = value
        End Set
    End Property

    Private mTunnelDNS1Enabled As Boolean
    Public Property TunnelDNS1Enabled() As Boolean
        Get
            Return mTunnelDNS1Enabled
        End Get
        Set(ByVal value As Boolean)
            mTunnelDNS1Enabled = value
        End Set
    End Property

    Private mTunnelDNS2 As String = String.Empty
    Public Property TunnelDNS2() As String
        Get
            Return mTunnelDNS2
        End Get
        Set(ByVal value As String)
            mTunnelDNS2 = value
        End Set
    End Property

    Private mTunnelDNS2Enabled As Boolean
    Public Property TunnelDNS2Enabled() As Boolean
        Get
            Return mTunnelDNS2Enabled
        End Get
        Set(ByVal value As Boolean)
            mTunnelDNS2Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' True for exactly two targets, Z_TWS03 and Z_TWS_64. It compares mTarget directly.
    ''' </summary>
    Public ReadOnly Property IsTWS0x() As Boolean
        Get
            Return mTarget = TWS.TargetType.Z_TWS03 OrElse mTarget = TWS.TargetType.Z_TWS_64
        End Get
    End Property

    Public Property IICFreq() As Integer
        Get
            Return mIICFreq
        End Get
        Set(ByVal value As Integer)
            mIICFreq = value
        End Set
    End Property

    Public Property SlaveAddress() As Integer
        Get
            Return mSlaveAddress
        End Get
        Set(ByVal value As Integer)
            mSlaveAddress = value
        End Set
    End Property

    Public Property ModbusTCPPort1() As Integer
        Get
            Return mModbusTCPPort1
        End Get
        Set(ByVal Value As Integer)
            mModbusTCPPort1 = Value
        End Set
    End Property

    Public Property ModbusTCPPort2() As Integer
        Get
            Return mModbusTCPPort2
        End Get
        Set(ByVal Value As Integer)
            mModbusTCPPort2 = Value
        End Set
    End Property

    Public Property ModbusTCPPort3() As Integer
        Get
            Return mModbusTCPPort3
        End Get
        Set(ByVal Value As Integer)
            mModbusTCPPort3 = Value
        End Set
    End Property

    Public Property EnableModbusTCP1() As Boolean
        Get
            Return mEnableModbusTCP1
        End Get
        Set(ByVal Value As Boolean)
            mEnableModbusTCP1 = Value
        End Set
    End Property

    Public Property EnableModbusTCP2() As Boolean
        Get
            Return mEnableModbusTCP2
        End Get
        Set(ByVal Value As Boolean)
            mEnableModbusTCP2 = Value
        End Set
    End Property

    Public Property EnableModbusTCP3() As Boolean
        Get
            Return mEnableModbusTCP3
        End Get
        Set(ByVal Value As Boolean)
            mEnableModbusTCP3 = Value
        End Set
    End Property

    Public Property TimeoutModbusTCP1() As Integer
        Get
            Return mTimeoutModbusTCP1
        End Get
        Set(ByVal Value As Integer)
            mTimeoutModbusTCP1 = Value
        End Set
    End Property

    Public Property TimeoutModbusTCP2() As Integer
        Get
            Return mTimeoutModbusTCP2
        End Get
        Set(ByVal Value As Integer)
            mTimeoutModbusTCP2 = Value
        End Set
    End Property

    Public Property TimeoutModbusTCP3() As Integer
        Get
            Return mTimeoutModbusTCP3
        End Get
        Set(ByVal Value As Integer)
            mTimeoutModbusTCP3 = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only: the OptionsPPP instance created with this TWS stays for its whole life, and
    ''' callers change its properties in place.
    ''' </summary>
    Public ReadOnly Property PPP() As OptionsPPP
        Get
            Return mPPP
        End Get
    End Property

    ''' <summary>
    ''' OptionsPPP.FileSecrets walks this list with a loop variable of type SecretsPPP. Every
    ''' element must therefore be a SecretsPPP, or the loop fails with a cast error when the text is
    ''' built.
    ''' </summary>
    Public Secrets As New ArrayList

    Public Property PortHTTP() As Integer
        Get
            Return mPortHTTP
        End Get
        Set(ByVal value As Integer)
            mPortHTTP = value
        End Set
    End Property

    Public Property PortFTP() As Integer
        Get
            Return mPortFTP
        End Get
        Set(ByVal value As Integer)
            mPortFTP = value
        End Set
    End Property

    Public Property PortIsaGraf() As Integer
        Get
            Return mPortIsaGraf
        End Get
        Set(ByVal value As Integer)
            mPortIsaGraf = value
        End Set
    End Property

    Public Property ProfilerFlags() As Integer
        Get
            Return mProfilerFlags
        End Get
        Set(ByVal value As Integer)
            mProfilerFlags = value
        End Set
    End Property

    ''' <summary>
    ''' Indexes mVarTWS with the enum value as its position, under the same 0-to-count-1 rule as the
    ''' array.
    ''' </summary>
    Public Property VarTWS(ByVal var As EnumVarTWS) As Integer
        Get
            Return mVarTWS(var)
        End Get
        Set(ByVal Valore As Integer)
            mVarTWS(var) = Valore
        End Set
    End Property

#End Region ' Rete 

#Region " Tunnel read/write "
#Region " -- from INI config file "
    ''' <summary>
    ''' The tunnel enabled flag is read and written under chEnabled. The protocol keys get the slot
    ''' index appended, so slot 3 is stored as ProtocolEnabled3, ProtocolName3, ProtocolAddress3 and
    ''' ProtocolPort3.
    ''' </summary>
    Private Const sezTunnel As String = "Tunnel"
    Private Const chTunnelEnabled As String = "Enabled"
    Private Const chTunnelName As String = "Name"
    Private Const chTunnelAddress As String = "Address"
    Private Const chTunnelPort As String = "Port"
    Private Const chTunnelProtEnabled As String = "ProtocolEnabled"
    Private Const chTunnelProtName As String = "ProtocolName"
    Private Const chTunnelProtAddress As String = "ProtocolAddress"
    Private Const chTunnelProtPort As String = "ProtocolPort"
    Private Const chTunnelTimeoutWaitingPing As String = "TimeoutWaitingPing"
    Private Const chTunnelDNS1 As String = "DNS1"
    Private Const chTunnelDNS1Enabled As String = "DNS1Enabled"
    Private Const chTunnelDNS2 As String = "DNS2"
    Private Const chTunnelDNS2Enabled As String = "DNS2Enabled"

    ' legge i parametri TUNNEL di configurazione da INI
    ' (vedi DEFAULT_PPP_CFG in config.inc)
    '
    Private Sub tunnelReadFromIni(ByVal ini As Landador.Configurazione.INI)
        ' A missing INI leaves every tunnel field as it was. Otherwise each key missing from the
        ' file takes the fallback given as the second argument of LeggiChiave.
        If ini IsNot Nothing Then
            Dim oldSect As String
            Dim prot As TunnelProtocol
            With ini
                ' Remembers the caller's section so it can be restored at the end. Other readers
                ' on the same INI object then still find their own section selected.
                oldSect = .Sezione
                .Sezione = sezTunnel
                mTunnelEnabled = .LeggiChiave(chEnabled, False)
                mTunnelName = .LeggiChiave(chTunnelName, String.Empty)
                mTunnelAddress = .LeggiChiave(chTunnelAddress, String.Empty)
                mTunnelPort = .LeggiChiave(chTunnelPort, 3535)
                mTunnelTimeoutWaitingPing = .LeggiChiave(chTunnelTimeoutWaitingPing, 300)
                For i As Integer = 0 To NUM_TUNNEL_PROTOCOLS - 1
                    ' Going through TunnelProtocols instead of the field creates the ten slots if
                    ' this is the first access, so the index is always in range here.
                    prot = TunnelProtocols(i)
                    ' The key name is built by concatenation. With i = 0 it is ProtocolEnabled0,
                    ' and with i = 9 it is ProtocolEnabled9.
                    prot.Enabled = .LeggiChiave(chTunnelProtEnabled & i, False)
                    prot.Name = .LeggiChiave(chTunnelProtName & i, String.Empty)
                    prot.Address = .LeggiChiave(chTunnelProtAddress & i, String.Empty)
                    prot.Port = .LeggiChiave(chTunnelProtPort & i, 0)
                Next
                mTunnelDNS1Enabled = .LeggiChiave(chTunnelDNS1Enabled, False)
                mTunnelDNS1 = .LeggiChiave(chTunnelDNS1, String.Empty)
                mTunnelDNS2Enabled = .LeggiChiave(chTunnelDNS2Enabled, False)
                mTunnelDNS2 = .LeggiChiave(chTunnelDNS2, String.Empty)
                .Sezione = oldSect
            End With
        End If
    End Sub


    ' scrive i parametri TUNNEL di configurazione su INI
    ' (vedi DEFAULT_PPP_CFG in config.inc)
    '
    Private Sub tunnelWriteToIni(ByVal ini As Landador.Configurazione.INI)
        ' Mirrors tunnelReadFromIni key by key and slot by slot, so a write followed by a read
        ' returns the same values.
        If ini IsNot Nothing Then
            Dim oldSect As String
            Dim prot As TunnelProtocol
            With ini
                oldSect = .Sezione
                .Sezione = sezTunnel
                .ScriviChiave(chEnabled, TunnelEnabled)
                .ScriviChiave(chTunnelName, mTunnelName)
                .ScriviChiave(chTunnelAddress, mTunnelAddress)
                .ScriviChiave(chTunnelPort, mTunnelPort)
                .ScriviChiave(chTunnelTimeoutWaitingPing, mTunnelTimeoutWaitingPing)
                For i As Integer = 0 To NUM_TUNNEL_PROTOCOLS - 1
                    prot = TunnelProtocols(i)
                    .ScriviChiave(chTunnelProtEnabled & i, prot.Enabled)
                    .ScriviChiave(chTunnelProtName & i, prot.Name)
                    .ScriviChiave(chTunnelProtAddress & i, prot.Address)
                    ' Port is converted to Integer before writing, matching the Integer fallback
                    ' of 0 that tunnelReadFromIni uses for the same key.
                    .ScriviChiave(chTunnelProtPort & i, CInt(prot.Port))
                Next
                .ScriviChiave(chTunnelDNS1Enabled, TunnelDNS1Enabled)
                .ScriviChiave(chTunnelDNS1, mTunnelDNS1)
                .ScriviChiave(chTunnelDNS2Enabled, TunnelDNS2Enabled)
                .ScriviChiave(chTunnelDNS2, mTunnelDNS2)
                ' Puts back the section that was active before the call.
                .Sezione = oldSect
            End With
        End If
    End Sub

#End Region ' -- from INI config file 
#End Region ' Tunnel read/write 

    ''' <summary>
    ''' Holds six user/password pairs, each in its own INI section. It reads and writes them, and it
    ''' also renders them as one text block in PASSINI.
    ''' </summary>
    Public Class Security

        Private Const sezPassFTP As String = "PassFTP"
        Private Const sezPassRead As String = "passread"
        Private Const sezPassWrite As String = "passwrite"
        Private Const sezPassRdfile As String = "passrdfile"
        Private Const sezPassWrfile As String = "passwrfile"
        Private Const sezPassSys As String = "passsys"

        Private Const chUser As String = "user"
        Private Const chPassword As String = "password"

        Private Const SectionOpenChar As Char = "["c
        Private Const SectionCloseChar As Char = "]"c
        Private Const NameValueDelimChar As Char = "="c

        ' L'utente FTP è l'utente principale
        Private mParent As TWS

        ''' <summary>
        ''' The first pair belongs to the PassFTP section and is the main one. PASSINI always emits
        ''' it without a section header.
        ''' </summary>
        Private mUser, mPassword As String
        Private mUserRead As String
        Private mPasswordRead As String
        Private mUserWrite As String
        Private mPasswordWrite As String
        Private mUserRdfile As String
        Private mPasswordRdfile As String
        Private mUserWrfile As String
        Private mPasswordWrfile As String
        Private mUserSys As String
        Private mPasswordSys As String

        Friend Sub New(ByVal t As TWS)
            mParent = t
        End Sub

        Public Property User() As String
            Get
                Return mUser
            End Get
            Set(ByVal value As String)
                mUser = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return mPassword
            End Get
            Set(ByVal value As String)
                mPassword = value
            End Set
        End Property

        Public Property UserRead() As String
            Get
                Return mUserRead
            End Get
            Set(ByVal value As String)
                mUserRead = value
            End Set
        End Property

        Public Property PasswordRead() As String
            Get
                Return mPasswordRead
            End Get
            Set(ByVal value As String)
                mPasswordRead = value
            End Set
        End Property

        Public Property UserWrite() As String
            Get
                Return mUserWrite
            End Get
            Set(ByVal value As String)
                mUserWrite = value
            End Set
        End Property

        Public Property PasswordWrite() As String
            Get
                Return mPasswordWrite
            End Get
            Set(ByVal value As String)
                mPasswordWrite = value
            End Set
        End Property

        Public Property UserRdfile() As String
            Get
                Return mUserRdfile
            End Get
            Set(ByVal value As String)
                mUserRdfile = value
            End Set
        End Property

        Public Property PasswordRdfile() As String
            Get
                Return mPasswordRdfile
            End Get
            Set(ByVal value As String)
                mPasswordRdfile = value
            End Set
        End Property

        Public Property UserWrfile() As String
            Get
                Return mUserWrfile
            End Get
            Set(ByVal value As String)
                mUserWrfile = value
            End Set
        End Property

        Public Property PasswordWrfile() As String
            Get
                Return mPasswordWrfile
            End Get
            Set(ByVal value As String)
                mPasswordWrfile = value
            End Set
        End Property

        Public Property UserSys() As String
            Get
                Return mUserSys
            End Get
            Set(ByVal value As String)
                mUserSys = value
            End Set
        End Property

        Public Property PasswordSys() As String
            Get
                Return mPasswordSys
            End Get
            Set(ByVal value As String)
                mPasswordSys = value
            End Set
        End Property

        ''' <summary>
        ''' Each of the six sections is read with the same two keys, user and password. Only the
        ''' PassFTP pair has non-empty fallbacks, taken when its keys are missing. The other five
        ''' fall back to empty strings.
        ''' </summary>
        Public Sub ReadFromIni(ByVal ini As INI)
            If (ini Is Nothing) Then Exit Sub
            With ini
                Dim s As String = .Sezione
                .Sezione = sezPassFTP
                mUser = .LeggiChiave(chUser, "abc")
                mPassword = .LeggiChiave(chPassword, "abc")

                .Sezione = sezPassRead
                mUserRead = .LeggiChiave(chUser, String.Empty)
                mPasswordRead = .LeggiChiave(chPassword, String.Empty)

                .Sezione = sezPassWrite
                mUserWrite = .LeggiChiave(chUser, String.Empty)
                mPasswordWrite = .LeggiChiave(chPassword, String.Empty)

                .Sezione = sezPassRdfile
                mUserRdfile = .LeggiChiave(chUser, String.Empty)
                mPasswordRdfile = .LeggiChiave(chPassword, String.Empty)

                .Sezione = sezPassWrfile
                mUserWrfile = .LeggiChiave(chUser, String.Empty)
                mPasswordWrfile = .LeggiChiave(chPassword, String.Empty)

                .Sezione = sezPassSys
                mUserSys = .LeggiChiave(chUser, String.Empty)
                mPasswordSys = .LeggiChiave(chPassword, String.Empty)

                ' Restores the section that was selected before the call.
                .Sezione = s
            End With
        End Sub

        ''' <summary>
        ''' A value that is Nothing or empty is not written at all. Clearing a user or password
        ''' therefore leaves any key already in the file untouched, and the next ReadFromIni returns
        ''' that old value.
        ''' </summary>
        Public Sub WriteToIni(ByVal ini As INI)
            If (Not ini Is Nothing) Then
                Dim s As String
                With ini
                    s = .Sezione
                    .Sezione = sezPassFTP
                    If Not String.IsNullOrEmpty(mUser) Then
                        .ScriviChiave(chUser, mUser)
                    End If
                    If Not String.IsNullOrEmpty(mPassword) Then
                        .ScriviChiave(chPassword, mPassword)
                    End If

                    .Sezione = sezPassRead
                    If Not String.IsNullOrEmpty(mUserRead) Then
                        .ScriviChiave(chUser, mUserRead)
                    End If
                    If Not String.IsNullOrEmpty(mPasswordRead) Then
                        .ScriviChiave(chPassword, mPasswordRead)
                    End If

                    .Sezione = sezPassWrite
                    If Not String.IsNullOrEmpty(mUserWrite) Then
                        .ScriviChiave(chUser, mUserWrite)
                    End If
                    If Not String.IsNullOrEmpty(mPasswordWrite) Then
                        .ScriviChiave(chPassword, mPasswordWrite)
                    End If

                    .Sezione = sezPassRdfile
                    If Not String.IsNullOrEmpty(mUserRdfile) Then
                        .ScriviChiave(chUser, mUserRdfile)
                    End If
                    If Not String.IsNullOrEmpty(mPasswordRdfile) Then
                        .ScriviChiave(chPassword, mPasswordRdfile)
                    End If

                    .Sezione = sezPassWrfile
                    If Not String.IsNullOrEmpty(mUserWrfile) Then
                        .ScriviChiave(chUser, mUserWrfile)
                    End If
                    If Not String.IsNullOrEmpty(mPasswordWrfile) Then
                        .ScriviChiave(chPassword, mPasswordWrfile)
                    End If

                    .Sezione = sezPassSys
                    If Not String.IsNullOrEmpty(mUserSys) Then
                        .ScriviChiave(chUser, mUserSys)
                    End If
                    If Not String.IsNullOrEmpty(mPasswordSys) Then
                        .ScriviChiave(chPassword, mPasswordSys)
                    End If

                    .Sezione = s
                End With
            End If
        End Sub

        ''' <summary>
        ''' PASSINI writes the password under the key pass, while the INI sections store it under
        ''' password.
        ''' </summary>
        Private Const chPass As String = "pass"

        ''' <summary>
        ''' Starts with the main user and password as bare "user=" and "pass=" lines, emitted even
        ''' when they are empty, because Concat treats Nothing as empty. Each further pair is
        ''' appended under a [section] header only when both its user and password are non-empty.
        ''' Example: main U/P and read pair r/x give "user=U", "pass=P", "[passread]", "user=r",
        ''' "pass=x", one per line with CrLf.
        ''' </summary>
        Public ReadOnly Property PASSINI() As String
            Get
                Dim ret As String
                ret = String.Concat(chUser, NameValueDelimChar, mUser, CrLf)
                ret = String.Concat(ret, chPass, NameValueDelimChar, mPassword, CrLf)

                ' Both values are required here, whereas WriteToIni writes each one on its own. A
                ' pair with only a user appears in the INI file but not in this text.
                If (Not String.IsNullOrEmpty(mUserRead)) AndAlso (Not String.IsNullOrEmpty(mPasswordRead)) Then
                    ret = String.Concat(ret, SectionOpenChar, sezPassRead, SectionCloseChar, CrLf)
                    ret = String.Concat(ret, chUser, NameValueDelimChar, mUserRead, CrLf)
                    ret = String.Concat(ret, chPass, NameValueDelimChar, mPasswordRead, CrLf)
                End If

                If (Not String.IsNullOrEmpty(mUserWrite)) AndAlso (Not String.IsNullOrEmpty(mPasswordWrite)) Then
                    ret = String.Concat(ret, SectionOpenChar, sezPassWrite, SectionCloseChar, CrLf)
                    ret = String.Concat(ret, chUser, NameValueDelimChar, mUserWrite, CrLf)
                    ret = String.Concat(ret, chPass, NameValueDelimChar, mPasswordWrite, CrLf)
                End If

                If (Not String.IsNullOrEmpty(mUserRdfile)) AndAlso (Not String.IsNullOrEmpty(mPasswordRdfile)) Then
                    ret = String.Concat(ret, SectionOpenChar, sezPassRdfile, SectionCloseChar, CrLf)
                    ret = String.Concat(ret, chUser, NameValueDelimChar, mUserRdfile, CrLf)
                    ret = String.Concat(ret, chPass, NameValueDelimChar, mPasswordRdfile, CrLf)
                End If

                If (Not String.IsNullOrEmpty(mUserWrfile)) AndAlso (Not String.IsNullOrEmpty(mPasswordWrfile)) Then
                    ret = String.Concat(ret, SectionOpenChar, sezPassWrfile, SectionCloseChar, CrLf)
                    ret = String.Concat(ret, chUser, NameValueDelimChar, mUserWrfile, CrLf)
                    ret = String.Concat(ret, chPass, NameValueDelimChar, mPasswordWrfile, CrLf)
                End If

                If (Not String.IsNullOrEmpty(mUserSys)) AndAlso (Not String.IsNullOrEmpty(mPasswordSys)) Then
                    ret = String.Concat(ret, SectionOpenChar, sezPassSys, SectionCloseChar, CrLf)
                    ret = String.Concat(ret, chUser, NameValueDelimChar, mUserSys, CrLf)
                    ret = String.Concat(ret, chPass, NameValueDelimChar, mPasswordSys, CrLf)
                End If

                Return ret
            End Get
        End Property

    End Class


    Partial Public Class OptionsPPP 'OPZIONI PPP
        'Gestione delle abilitazioni della connessione GPRS/UMTS/CDMA

        'QUESTA CLASSE STESSO FUNZIONAMENTO DELLA CLASSE TARGET

        Private Const sezPPP As String = "PPP"
        Private Const chAbilitazione As String = "AbilitazionePPP"
        Private Const chNome As String = "Nome"
        Private Const chIndirizzo As String = "Indirizzo"
        Private Const chIndirizzoLibero As String = "IndirizzoLibero"
        Private Const chNetmask As String = "Netmask"
        Private Const chDisconnect As String = "Disconnect"
        Private Const chInit As String = "Init"
        Private Const chLog As String = "Log"
        Private Const chDebug As String = "Debug"
        Private Const chPorta As String = "Porta"
        Private Const chBaud_Rate As String = "Baud_Rate"

        ''' <summary>
        ''' The owning TWS supplies the Secrets list for FileSecrets and the TCP address that
        ''' Indirizzo returns when IndirizzoLibero is off.
        ''' </summary>
        Private mParent As TWS
        Private mAbilitazione As Boolean
        Private mIndirizzoLibero As Boolean
        Private mNome, mIndirizzo As String
        Private mNetmask As String
        Private mDisconnect, mInit As String
        Private mLog, mDebug As Boolean
        Private mPortaSeriale As Integer
        Private mBaudrate As Integer

        ''' <summary>
        ''' Returns an empty string when Abilitazione is off. Otherwise it builds the options text
        ''' line by line, each ending in CrLf.
        ''' </summary>
        Public ReadOnly Property FileOptions() As String
            Get
                Dim sTxtFiles As String = String.Empty

                If (Abilitazione) Then
                    ' Common options:
                    sTxtFiles &= "# Common options" & CrLf
                    sTxtFiles &= "/dev/termios0" & CrLf
                    ' The baud rate line is the name that Config.GetNomeFromID finds in the
                    ' BaudratePPP table for the stored Baudrate ID, not the ID itself.
                    sTxtFiles &= Config.GetNomeFromID(Config.Tabelle.BaudratePPP, Baudrate) & CrLf

                    sTxtFiles &= "#xonxoff" & CrLf
                    sTxtFiles &= "-crtscts" & CrLf
                    sTxtFiles &= "serchan -3" & CrLf
                    ' The "#" is placed right before "debug", so only that line is commented out
                    ' when Debug is off. "persist" follows on its own line either way.
                    If Not Debug Then
                        sTxtFiles &= "#"
                    End If
                    sTxtFiles &= "debug" & CrLf & "persist" & CrLf
                    ' The logic is inverted here: Log = True comments out "nolog", and Log = False
                    ' leaves "nolog" active.
                    If Log Then
                        sTxtFiles &= "#"
                    End If
                    sTxtFiles &= "nolog" & CrLf
                    sTxtFiles &= "maxfail 0" & CrLf
                    sTxtFiles &= "mtu 1500" & CrLf
                    sTxtFiles &= "disconnect " & Disconnect & CrLf
                    sTxtFiles &= "name " & Nome & CrLf & CrLf

                    ' Server options:
                    sTxtFiles &= "# Server options" & CrLf
                    sTxtFiles &= "init " & Init & CrLf
                    sTxtFiles &= "auth" & CrLf
                    sTxtFiles &= "netmask " & Netmask & CrLf
                    ' Last line: the address from Indirizzo followed by a colon, so it follows
                    ' IndirizzoLibero.
                    sTxtFiles &= Indirizzo & ":" & CrLf

                End If

                Return sTxtFiles
            End Get
        End Property
        '----------------------------------------------------------------------------


        Public ReadOnly Property FileSecrets() As String
            Get
                Dim sTxtFiles As String = ""
                Dim Secret As SecretsPPP

                If (Abilitazione) Then
                    sTxtFiles &= "# client                            server            secret            IP address" & CrLf

                    For Each Secret In mParent.Secrets

                        ' Columns are aligned with PadRight: user 34, server 18, password 18, then
                        ' the address. The server column is always this PPP Nome. PadRight never
                        ' truncates, so a longer value shifts the following columns to the right.
                        sTxtFiles &= "  " & _
                            Secret.Utente.PadRight(34) & _
                            Nome.PadRight(18) & _
                            Secret.Password.PadRight(18) & _
                            Secret.Indirizzo & CrLf
                    Next

                End If
                Return sTxtFiles
            End Get
        End Property
        '----------------------------------------------------------------------------

        Public Property Abilitazione() As Boolean
            Get
                Return mAbilitazione
            End Get
            Set(ByVal value As Boolean)
                mAbilitazione = value
            End Set
        End Property

        Public Property IndirizzoLibero() As Boolean
            Get
                Return mIndirizzoLibero
            End Get
            Set(ByVal value As Boolean)
                mIndirizzoLibero = value
            End Set
        End Property

        Public Property Baudrate() As Integer
            Get
                Return mBaudrate
            End Get
            Set(ByVal value As Integer)
                mBaudrate = value
            End Set
        End Property


        Public Property Nome() As String
            Get
                Return mNome
            End Get
            Set(ByVal value As String)
                mNome = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored address only when IndirizzoLibero is on, and the parent's
        ''' mIndirizzoTCP otherwise. The setter always stores the value, so an address set while the
        ''' flag is off reappears once the flag is turned on.
        ''' </summary>
        Public Property Indirizzo() As String
            Get
                If mIndirizzoLibero Then
                    Return mIndirizzo
                Else
                    Return mParent.mIndirizzoTCP
                End If

            End Get
            Set(ByVal value As String)
                mIndirizzo = value
            End Set
        End Property

        Public Property Netmask() As String
            Get
                Return mNetmask
            End Get
            Set(ByVal value As String)
                mNetmask = value
            End Set
        End Property

        Public Property Disconnect() As String
            Get
                Return mDisconnect
            End Get
            Set(ByVal value As String)
                mDisconnect = value
            End Set
        End Property

        Public Property Init() As String
            Get
                Return mInit
            End Get
            Set(ByVal value As String)
                mInit = value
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

        Public Property Debug() As Boolean
            Get
                Return mDebug
            End Get
            Set(ByVal value As Boolean)
                mDebug = value
            End Set
        End Property


        Public Property PortaSeriale() As Integer
            Get
                Return mPortaSeriale
            End Get
            Set(ByVal value As Integer)
                mPortaSeriale = value
            End Set
        End Property

        Friend Sub New(ByVal t As TWS)
            mParent = t
        End Sub

        ''' <summary>
        ''' Each missing key takes the fallback given here. Baudrate's fallback 3 is an ID into the
        ''' BaudratePPP table used by FileOptions, not a speed. PLCName and the two Config.Costante
        ''' strings supply the name, disconnect and init defaults.
        ''' </summary>
        Public Sub ReadFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With Me
                Dim s As String = ini.Sezione
                ini.Sezione = sezPPP
                .Abilitazione = ini.LeggiChiave(chAbilitazione, False)
                .IndirizzoLibero = ini.LeggiChiave(chIndirizzoLibero, False)
                .Nome = ini.LeggiChiave(chNome, Res.CommonRes.PLCName)
                ' The value goes through the Indirizzo setter, so it lands in mIndirizzo whatever
                ' IndirizzoLibero holds.
                .Indirizzo = ini.LeggiChiave(chIndirizzo, "10.0.0.10")
                .Netmask = ini.LeggiChiave(chNetmask, "255.255.255.0")
                .Disconnect = ini.LeggiChiave(chDisconnect, Config.Costante.StrPPPDisconnect)
                .Init = ini.LeggiChiave(chInit, Config.Costante.StrPPPInit)
                .Log = ini.LeggiChiave(chLog, True)
                .Debug = ini.LeggiChiave(chDebug, True)
                .PortaSeriale = ini.LeggiChiave(chPorta, 2)
                .Baudrate = ini.LeggiChiave(chBaud_Rate, 3)
                ini.Sezione = s
            End With
        End Sub

        ''' <summary>
        ''' Writes every field, empty or not, unlike Security.WriteToIni, so an emptied value
        ''' replaces the old key.
        ''' </summary>
        Public Sub WriteToIni(ByVal ini As INI)
            If (ini Is Nothing) Then Exit Sub

            With Me
                Dim s As String = ini.Sezione
                ini.Sezione = sezPPP

                ini.ScriviChiave(chAbilitazione, .Abilitazione)
                ini.ScriviChiave(chIndirizzoLibero, .IndirizzoLibero)
                ini.ScriviChiave(chNome, .Nome)
                ' This writes the getter's result. With IndirizzoLibero off, the parent's TCP
                ' address is saved under Indirizzo, and the next ReadFromIni loads it into
                ' mIndirizzo.
                ini.ScriviChiave(chIndirizzo, .Indirizzo)
                ini.ScriviChiave(chNetmask, .Netmask)
                ini.ScriviChiave(chDisconnect, .Disconnect)
                ini.ScriviChiave(chInit, .Init)
                ini.ScriviChiave(chLog, .Log)
                ini.ScriviChiave(chDebug, .Debug)

                ini.ScriviChiave(chPorta, .PortaSeriale)
                ini.ScriviChiave(chBaud_Rate, .Baudrate)

                ' Restores the caller's section.
                ini.Sezione = s
            End With

        End Sub


    End Class


End Class
