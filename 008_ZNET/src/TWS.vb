' Holds one Z-Net project and moves it between an INI project file and the files a device needs.
' The project holds the target device, connection settings, serial ports, PLC variables, S7
' connections, the built-in RTU1 module and the I/O modules. Leggi fills the object from the
' project file. Salva writes it back, then regenerates setup texts, mb.conf, OPC_IO.INI,
' user-module cnfXML files and the data recorder file in the folder derived from FileProgetto.
' mTarget drives most decisions through the Is… properties, so Leggi sets it before reading ports,
' credentials or RTU1. GetNewOffsetIndex and RicalcolaOffset share two running counters that
' assign the register and bit addresses later published by the OPC and tag exports.
Imports System.IO
Imports Landador.Configurazione
Imports Landador.Extensions

''' <summary>
''' Classe che definisce un Target Z-Net
''' </summary>
Partial Public Class TWS
    ''' <summary>
    ''' Numero massimo di blocchi di comando
    ''' archiviati in zprog
    ''' </summary>
    Const BLOCCO_MAX As Integer = 60

    ''' <summary>
    ''' Stringa costante per la sezione [TWS] del file MB.CONF relativo a questa applicazione
    ''' </summary>
    Public Const sezTWS As String = "TWS"

    Const sezVariabili As String = "Variabili"

    Const sezSerial As String = "Serial"

    Const sezRTU1 As String = "RTU1"

    ''' <summary>
    ''' Key names for the [TWS] and related sections. Salva and Leggi must use the same constant for
    ''' each value, because a key written under one name and read under another simply reads back as
    ''' its default.
    ''' </summary>
    Const chNomeApp As String = "NomeApp"
    Const chIndirizzoTCP As String = "IndirizzoTCP"
    Const chPortHTTP As String = "PortHTTP"
    Const chPortFTP As String = "PortFTP"

    Const chNumero As String = "Numero"

    Const chOffsetIndex As String = "OffsetIndex"
    Const chOffsetIndexD As String = "OffsetIndexD"

    Const chTimeoutTCP As String = "TimeoutTCP"

    Const chConnIndirizzoTCP As String = "ConnIndirizzoTCP"
    Const chConnUser As String = "ConnUser"
    Const chConnPassword As String = "ConnPassword"
    Const chConnHttpProtocol As String = "ConnHttpProtocol"
    Const chConnPort As String = "ConnPort"
    Const chConnFtpProtocol As String = "ConnFtpProtocol"
    Const chConnFtpPort As String = "ConnFtpPort"
    Const chTarget As String = "Target"
    Const chSlaveAddressTCP As String = "SlaveAddressTCP"
    Const chNumeroModuli As String = "NumeroModuli"

    Const chS7ConnectionNumber As String = "S7ConnectionNumber"

    Const chModulo As String = "Modulo"
    Const chVar As String = "Var"
    ''' <summary>
    ''' chUtente and chPassword are suffixed with an index, giving Utente0, password0, Utente1 and
    ''' so on, one triple per PPP user together with Indirizzo plus the index.
    ''' </summary>
    Const chUtente As String = "Utente"
    Const chPassword As String = "password"
    Const chEnabled As String = "Enabled"

    Const chTrigger As String = "Trigger"

    ' Flag che indica se è stato modificato
    ' qualcosa dell'applicazione rispetto
    ' all'ultimo salvataggio
    Dim mModificato As Boolean

    Dim mLog As Landador.McLog.Log

    ''' <summary>
    ''' Changed only by Leggi, from the project file extension. It stays ZNET until a project is
    ''' read, so the Is… properties answer as for a Z-NET project on a new object.
    ''' </summary>
    Dim mTipoProgetto As Config.TipiProgetto = Config.TipiProgetto.ZNET

    ' Target della configurazione
    ' attivata sul PLC relativo a una o più variabile
    Dim mTarget As TargetType = TargetType.Z_TWS4

    ' Indirizzo IP del Modulo
    Dim mIndirizzoTCP As String


    ''' <summary>
    ''' Address used for the zprog connection; the ConnIndirizzoTCP setter also registers it in
    ''' Config's list of known addresses.
    ''' </summary>
    Dim mConnIndirizzoTCP As String

    Dim mTimeoutTCP As Int32

    ' Utente e password di accesso
    ' su TWS
    Dim mConnUser As String
    Dim mConnPassword As String

    ''' <summary>
    ''' Stored values only: the ConnHttpProtocol, ConnHttpPort and ConnFtpProtocol getters may
    ''' return a fixed value instead, depending on the target.
    ''' </summary>
    Dim mConnHttpProtocol As Http.HttpProtocol = Http.HttpProtocol.Http
    Dim mConnHttpPort As Integer = 80

    Dim mConnFtpProtocol As FtpProtocol = FtpProtocol.Ftp
    Dim mConnFtpPort As Integer = 21

    Dim mScanRate As Int32

    ''' <summary>
    ''' Next free register index and next free bit index handed out by GetNewOffsetIndex. Both start
    ''' at 1, are reset by RicalcolaOffset and are saved with the project, so variables added later
    ''' continue after the existing ones.
    ''' </summary>
    Dim mOffsetIndex As Int32 = 1
    Dim mOffsetIndexD As Int32 = 1

    ' Array utilizzato per calcolare
    ' l'occupazione della memoria TWS
    Dim mOccupazione As New ArrayList

    ' Oggetto contenente le opzioni
    Dim mOpzioni As OpzioniTWS = New OpzioniTWS(Me)

    ''' <summary>
    ''' Change only through the FileProgetto property, whose setter keeps mCartellaProgetto
    ''' consistent with it.
    ''' </summary>
    Dim mFileProgetto As String = String.Empty

    Dim mCartellaProgetto As String = String.Empty

    Dim mSerials As New List(Of SerialTWS)

    Dim mSlaveAddressTCP As Int32

    Dim mModbusSlaveTcpPort As Int32


    ' INSTALLER UTENTE
    Dim mModuli As ZNET.Moduli.Moduli = New ZNET.Moduli.Moduli(Me)

    ''' <summary>
    ''' The target's built-in module, held in its own field and handled by separate branches in the
    ''' lookups, offset allocation, OPC export and Salva.
    ''' </summary>
    Dim mModuloRTU1 As ZNET.Moduli.Modulo

    Dim mVariables As Variabili.Variables = New Variabili.Variables(ZNET.Variabili.VariableType.PLC, Me)

    Dim mParametriStraton As StratonProperties = New StratonProperties(Me)

    Dim mParametriTws5 As Tws5Properties = New Tws5Properties(Me)

    ''' <summary>
    ''' Set by Leggi when the file was written by Z-NET3; after loading, it makes Leggi run
    ''' convertDataType instead of resetting the modified flag.
    ''' </summary>
    Dim mOldVersion As Boolean = False

    ''' <summary>
    ''' Catalogue of user-defined module types, rebuilt by loadUserModule from the *.cnfXML files in
    ''' the project folder; AggiungiModulo looks up type -2 modules here.
    ''' </summary>
    Dim mImpostazioniModuliUser As New ImpostazioniUser

    ''' <summary>
    ''' NomeTipo of each catalogue entry, in catalogue order, rebuilt together with the catalogue.
    ''' </summary>
    Dim mNomiModuliUser As New List(Of String)


    ''' <summary>
    ''' Raised on every Modificato assignment, including an assignment of the value already held and
    ''' the reset to False at the end of Salva.
    ''' </summary>
    Event Modified()

    Dim mTelecontrollo As Telecontrollo = New Telecontrollo(Me)

    ''' <summary>Data recorder channels of the project, kept in the DR file beside the project file.</summary>
    Dim mDR As New ZNET.DataRec.DataRecorder

    ''' <summary>
    ''' Leggi clears and rebuilds this list from the S7ConnectionNumber key. Their variables take
    ''' part in offset allocation, name lookups and the duplicate checks.
    ''' </summary>
    Dim mConnessioniS7 As New List(Of ZNET.S7.S7_Connection)



    ''' <summary>
    ''' Config is shared by the whole program: it is initialised only when no TWS has done it yet,
    ''' and Leggi takes many of its defaults from Config.Costante.
    ''' </summary>
    Public Sub New(ByVal l As Landador.McLog.Log)
        mLog = l

        If Config.Costante Is Nothing Then
            Config.Init(True, mLog)
        End If


        ' Serial ports are created once, four, the most a target has (Z_TWS5); the list is not
        ' rebuilt when the target changes, and Exist tells which are on the TWS4 family.
        For i As Integer = 0 To 3
            mSerials.Add(New SerialTWS(Me, i))
        Next

    End Sub

    Public ReadOnly Property Log As Landador.McLog.Log
        Get
            Return mLog
        End Get
    End Property


    ''' <summary>
    ''' The setter raises Modified even when the value does not change, so handlers see every
    ''' assignment.
    ''' </summary>
    Public Property Modificato As Boolean
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
            RaiseEvent Modified()
        End Set
    End Property

    ''' <summary>
    ''' Folder on the device that project files go to: one path for the TWS4 family, the other for
    ''' every other target and for non-Z-NET projects.
    ''' </summary>
    Public ReadOnly Property RemotePath As String
        Get
            If IsTWS4_Family Then
                Return "/log/conf/"
            Else
                Return "/workspace/ZnetProject/"
            End If
        End Get
    End Property

    Public ReadOnly Property Variables As Variabili.Variables
        Get
            Return mVariables
        End Get
    End Property

    Public ReadOnly Property ConnessioniS7 As List(Of ZNET.S7.S7_Connection)
        Get
            Return mConnessioniS7
        End Get
    End Property

    Public ReadOnly Property Moduli As ZNET.Moduli.Moduli
        Get
            Return mModuli
        End Get
    End Property

    ''' <summary>
    ''' Before storing, the setter binds the module to this project and calls
    ''' AddVariableNames(False); assigning Nothing clears the slot and skips both steps.
    ''' </summary>
    Public Property ModuloRTU1 As ZNET.Moduli.Modulo
        Get
            Return mModuloRTU1
        End Get
        Set(value As ZNET.Moduli.Modulo)
            If value IsNot Nothing Then
                value.TWS = Me
                value.AddVariableNames(False)

            End If
            mModuloRTU1 = value
        End Set
    End Property

    Public ReadOnly Property Serials As List(Of SerialTWS)
        Get
            Return mSerials
        End Get
    End Property


    Public ReadOnly Property Opzioni As OpzioniTWS
        Get
            Return mOpzioni
        End Get
    End Property

    Public ReadOnly Property ParametriStraton As StratonProperties
        Get
            Return mParametriStraton
        End Get
    End Property

    Public ReadOnly Property ParametriTws5 As Tws5Properties
        Get
            Return mParametriTws5
        End Get
    End Property

    Public ReadOnly Property TipoProgetto As Config.TipiProgetto
        Get
            Return mTipoProgetto
        End Get
    End Property


    ''' <summary>
    ''' The setter only stores the value. Serial ports, RTU1 and credentials are not rebuilt here;
    ''' the matching RTU1 module comes from AggiungiModuloRTU1.
    ''' </summary>
    Public Property Target As TargetType
        Get
            Return mTarget
        End Get
        Set(ByVal value As TargetType)
            mTarget = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up the display name in the TWS4 or TWS5 table chosen by IsTWS4_Family, keyed by the
    ''' numeric target value.
    ''' </summary>
    Public ReadOnly Property TargetToString As String
        Get
            If IsTWS4_Family Then
                Return Config.Tabelle.TargetTypeTWS4.FindByID(mTarget).Nome
            Else
                Return Config.Tabelle.TargetTypeTWS5.FindByID(mTarget).Nome
            End If

        End Get
    End Property


    ''' <summary>
    ''' Default indexed property, so tws(fwver) reads it. The older TWS4 targets share one firmware
    ''' code. R_PASS_S and the two RT targets switch code at firmware 2000: fwver 2100 gives SW01978
    ''' and fwver 1500 gives SW01240. Z_TWS5, Z_PASS2S_1, the remaining targets and non-Z-NET
    ''' projects get an empty string.
    ''' </summary>
    Default Public ReadOnly Property FwCode(ByVal fwver As Integer) As String
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return String.Empty
            End If
            Select Case mTarget
                Case TargetType.Z_TWS4, TargetType.Z_PASS2S, TargetType.S6001, TargetType.Z_MINIRTU _
                    , TargetType.Z_TWS11, TargetType.Z_TWS4_2, TargetType.Z_PASS2S_2
                    Return "SW00294"
                Case TargetType.R_PASS_S, TargetType.Z_TWS4_RT, TargetType.Z_PASS2S_RT
                    If fwver >= 2000 Then
                        Return "SW01978"
                    Else
                        Return "SW01240"
                    End If
            End Select
            Return String.Empty
        End Get
    End Property


    ''' <summary>
    ''' Lowest firmware version accepted for the current target and firmware code. R_PASS_S depends
    ''' on the code: one beginning with SW01240 needs 212, exactly SW01978 needs 2000, and any other
    ''' code gives 0. Targets not listed and non-Z-NET projects also give 0.
    ''' </summary>
    ReadOnly Property MinFwVer(ByVal fwcode As String) As Integer
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return 0
            End If

            Select Case mTarget
                Case TargetType.Z_TWS4, TargetType.Z_PASS2S, TargetType.S6001, TargetType.Z_MINIRTU _
                    , TargetType.Z_TWS11, TargetType.Z_TWS4_2, TargetType.Z_PASS2S_2
                    Return 332
                Case TargetType.Z_TWS4_RT, TargetType.Z_PASS2S_RT
                    Return 1000
                Case TargetType.R_PASS_S
                    If fwcode.StartsWith("SW01240") Then
                        Return 212
                    ElseIf fwcode.Equals("SW01978") Then
                        Return 2000
                    Else
                        Return 0
                    End If
            End Select
            Return 0

        End Get
    End Property

    ''' <summary> 
    ''' Restituisce false se il TWS5 ed il PASS2S
    ''' </summary>
    Public ReadOnly Property IsRT As Boolean
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return False
            End If
            ' Only the two RT targets answer True. R_PASS_S shares their firmware code choice but
            ' is not counted here.
            Select Case mTarget
                Case TargetType.Z_TWS4_RT, TargetType.Z_PASS2S_RT
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    ''' <summary> 
    ''' Restituisce false se il TWS5 ed il PASS2S
    ''' </summary>
    Public ReadOnly Property IsCodesys As Boolean
        Get

            ' Any project outside the TWS4 family counts, including non-Z-NET projects, because
            ' IsTWS4_Family is False for them.
            Return Not IsTWS4_Family


        End Get
    End Property

    ''' <summary>
    ''' Every Z-NET target listed before Z_TWS5 in TargetType, plus those between Z_PASS2S and
    ''' Z_PASS2S_RT, answers True. Z_TWS5 and every target declared after Z_PASS2S_RT answer False.
    ''' </summary>
    Public ReadOnly Property IsTWS4_Family As Boolean
        Get
            If Not mTipoProgetto = Config.TipiProgetto.ZNET Then
                Return False
            End If
            Select Case mTarget
                Case TargetType.Z_TWS4, TargetType.Z_PASS2S, TargetType.S6001, TargetType.Z_MINIRTU _
                     , TargetType.Z_TWS11 _
                     , TargetType.Z_PASS2S_1, TargetType.Z_TWS4_2, TargetType.Z_PASS2S_2, TargetType.R_PASS_S _
                     , TargetType.Z_TWS4_RT, TargetType.Z_PASS2S_RT

                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    ''' <summary> 
    ''' Restituisce true se il progetto è per S6001
    ''' </summary>
    Public ReadOnly Property IsS6001 As Boolean
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return False
            End If
            Select Case mTarget
                Case ZNET.TWS.TargetType.S6001
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    ''' <summary> 
    ''' Restituisce true se il progetto è per MiniRTU
    ''' </summary>

    Public ReadOnly Property IsMiniRTU As Boolean
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return False
            End If
            Select Case mTarget
                ' Z_TWS11 also counts as MiniRTU. It therefore shares the MiniRTU default
                ' credentials, serial numbering and task defaults, and the exclusion from IsLinux.
                Case TargetType.Z_MINIRTU, TargetType.Z_TWS11
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The only target for which TWS5 parameters, four serial ports and a fixed HTTP port of 80
    ''' apply.
    ''' </summary>
    Public ReadOnly Property IsTWS5 As Boolean
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return False
            End If
            If mTarget = TargetType.Z_TWS5 Then Return True
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Targets with a built-in RTU1 module: the same eight targets AggiungiModuloRTU1 maps to a
    ''' module type, so it never throws for a target that passes this check.
    ''' </summary>
    Public ReadOnly Property IsRTU1 As Boolean
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return False
            End If
            Select Case mTarget
                Case TargetType.S6001, TargetType.Z_MINIRTU, TargetType.Z_TWS11 _
                    , TargetType.Z_TWS4_2 _
                    , TargetType.Z_PASS2S_2 _
                    , TargetType.R_PASS_S _
                    , TargetType.Z_TWS4_RT _
                    , TargetType.Z_PASS2S_RT

                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    Public ReadOnly Property IsZNET As Boolean
        Get
            Return mTipoProgetto = Config.TipiProgetto.ZNET
        End Get
    End Property

    ''' <summary>
    ''' Same answer as IsTWS5.
    ''' </summary>
    Public ReadOnly Property IsPPP As Boolean
        Get
            Return IsTWS5
        End Get
    End Property

    ''' <summary>
    ''' TWS4-family targets other than Z_MINIRTU and Z_TWS11. Only these honour the stored HTTP and
    ''' FTP protocol choices.
    ''' </summary>
    Public ReadOnly Property IsLinux As Boolean
        Get
            Return Me.IsTWS4_Family AndAlso Not Me.IsMiniRTU
        End Get

    End Property

    ''' <summary>
    ''' Unlike the other checks, this one ignores the project type.
    ''' </summary>
    Public ReadOnly Property IsHwIMX6 As Boolean
        Get
            Return mTarget = TargetType.R_PASS_S
        End Get

    End Property

    ''' <summary>
    ''' No project-type check either. salvaFiles uses it to decide whether to write ddns_conf.txt.
    ''' </summary>
    Public ReadOnly Property IsDDNS As Boolean
        Get
            Select Case Target
                Case TargetType.Z_PASS2S, TargetType.S6001, TargetType.Z_PASS2S_1, TargetType.Z_PASS2S_2, TargetType.R_PASS_S, TargetType.Z_PASS2S_RT
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property


    ''' <summary>
    ''' S6001, Z_TWS4_2, Z_PASS2S_2 and R_PASS_S have M-Bus. Z_TWS4, Z_PASS2S and Z_PASS2S_1 have it
    ''' only by switch. Every other target, and every non-Z-NET project, has none.
    ''' </summary>
    Public ReadOnly Property hasMbus As MbusModeType
        Get
            Dim rit As MbusModeType = MbusModeType.No
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return rit
            End If
            Select Case mTarget
                Case TargetType.S6001, TargetType.Z_TWS4_2, TargetType.Z_PASS2S_2, TargetType.R_PASS_S
                    rit = MbusModeType.YES
                Case TargetType.Z_TWS4, TargetType.Z_PASS2S, TargetType.Z_PASS2S_1
                    rit = MbusModeType.YESBYSWITCH
            End Select
            Return rit
        End Get
    End Property

    ''' <summary>
    ''' True only when M-Bus is available by switch.
    ''' </summary>
    Public ReadOnly Property hasMbusDisclaimer As Boolean
        Get
            If Me.hasMbus = MbusModeType.YESBYSWITCH Then
                Return True
            End If
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Together with IsRT, makes Leggi default to SFTP on port 22 when the project file has no FTP
    ''' protocol and port keys.
    ''' </summary>
    Public ReadOnly Property HasCyberSec As Boolean
        Get
            If mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return False
            End If

            Select Case mTarget
                Case TargetType.Z_TWS4_RT, TargetType.Z_PASS2S_RT, TargetType.R_PASS_S
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property


    ''' <summary>
    ''' Z_TWS5 has four ports, R_PASS_S two and the rest of the TWS4 family three; Z_PASS2S_1 and
    ''' non-Z-NET projects have none.
    ''' </summary>
    Public ReadOnly Property AvailableSerials As Integer
        Get
            If Me.mTipoProgetto <> Config.TipiProgetto.ZNET Then
                Return 0
            End If
            Select Case Target
                Case TargetType.Z_TWS4, TargetType.Z_PASS2S, TargetType.S6001, TargetType.Z_MINIRTU _
                    , TargetType.Z_TWS11 _
                    , TargetType.Z_TWS4_2, TargetType.Z_PASS2S_2 _
                    , TargetType.Z_TWS4_RT, TargetType.Z_PASS2S_RT
                    Return 3
                Case TargetType.R_PASS_S
                    Return 2
                Case TargetType.Z_TWS5
                    Return 4
                Case Else
                    Return 0
            End Select
        End Get
    End Property



    ''' <summary> 
    ''' Nome del file di progetto su disco
    ''' </summary>
    Public Property FileProgetto As String
        Get
            Return mFileProgetto
        End Get
        Private Set(ByVal Value As String)
            ' Private, so only Salva and Leggi change it. The folder keeps a trailing separator so
            ' callers can append a file name directly; for example, a project at Proj\plant.ext
            ' gives Proj\ and then Proj\setup.txt. An empty or null value clears the folder.
            mFileProgetto = Value
            If String.IsNullOrEmpty(Value) Then
                mCartellaProgetto = String.Empty
            Else
                mCartellaProgetto = IO.Path.GetDirectoryName(mFileProgetto) & IO.Path.DirectorySeparatorChar
            End If
        End Set
    End Property

    ''' <summary>
    ''' The data recorder settings and channels of the project (DR.exe opens the same file).
    ''' </summary>
    Public ReadOnly Property DR As ZNET.DataRec.DataRecorder
        Get
            Return mDR
        End Get
    End Property

    ''' <summary>
    ''' File of the data recorder: the project file with the DR extension; empty without a project file.
    ''' </summary>
    Public ReadOnly Property FileProgettoDR As String
        Get
            ' Example: Proj\plant.ext becomes Proj\plant with the data recorder extension, so the
            ' recorder file always sits beside the project and follows its name.
            If String.IsNullOrEmpty(mFileProgetto) Then Return String.Empty
            Return Path.ChangeExtension(mFileProgetto, Res.CommonRes.ZNET_EXT_DR)
        End Get
    End Property

    ''' <summary> 
    ''' Nome del progetto senza estensione e percorso
    ''' </summary>
    ReadOnly Property NomeProgetto As String
        Get
            ' Empty while no project file has been set.
            Return Path.GetFileNameWithoutExtension(mFileProgetto)
        End Get
    End Property

    ''' <summary> 
    ''' Percorso del progetto su disco
    ''' </summary>
    ReadOnly Property CartellaProgetto As String
        Get
            Return mCartellaProgetto
        End Get
    End Property

    Public ReadOnly Property PrimoIndirizzoLibero As Integer
        Get
            ' Scans upward from 1 for the smallest address no module uses; with modules at 1, 2
            ' and 4 it returns 3. It always ends, since the module count is finite.
            Dim i As Int32 = 1
            Dim free As Boolean
            While True
                free = True
                For Each m As Moduli.Modulo In mModuli
                    If m.Indirizzo = i Then
                        free = False
                        Exit For
                    End If
                Next
                If free Then Return (i)
                i += 1
            End While
        End Get
    End Property

    '
    ' Accesso HTML
    ' utilizzati per accedere al web server o a file system
    Public Property IndirizzoTCP As String
        Get
            Return Me.mIndirizzoTCP
        End Get
        Set(value As String)
            ' Marks the project modified, unlike most of the plain setters below.
            Me.mIndirizzoTCP = value
            Me.Modificato = True
        End Set
    End Property

    Public ReadOnly Property HttpUser As String
        Get
            ' The TWS4 family uses the web credentials in ParametriStraton; every other target
            ' uses the TWS5 admin credentials.
            If Me.IsTWS4_Family Then

                Return Me.mParametriStraton.WebUser
            Else
                Return Me.mParametriTws5.AdminUser

            End If
        End Get
    End Property

    Public ReadOnly Property HttpPassword As String
        Get
            If Me.IsTWS4_Family Then
                Return Me.mParametriStraton.WebPassword
            Else
                Return Me.mParametriTws5.AdminPassword
            End If
        End Get
    End Property

    ' Parametri per la Connessione TCP/IP 
    ' utilizzati per accedere a zprog
    Public Property ConnIndirizzoTCP As String
        Get
            Return Me.mConnIndirizzoTCP
        End Get
        Set(value As String)
            ' Besides storing, adds the address to Config's list of known addresses and marks the
            ' project modified.
            Me.mConnIndirizzoTCP = value
            Config.AddIndirizzoIP(mConnIndirizzoTCP)
            Me.Modificato = True
        End Set
    End Property


    ''' <summary>
    ''' From here on, the plain setters only store their value and do not set Modificato.
    ''' </summary>
    Public Property TimeoutTCP As Int32
        Get
            Return mTimeoutTCP
        End Get
        Set(value As Int32)
            mTimeoutTCP = value
        End Set
    End Property



    Public Property ConnUser As String
        Get
            Return Me.mConnUser
        End Get
        Set(value As String)
            Me.mConnUser = value
        End Set
    End Property

    Public Property ConnPassword As String
        Get
            Return Me.mConnPassword
        End Get
        Set(value As String)
            Me.mConnPassword = value
        End Set
    End Property

    Public Property ConnHttpProtocol As Http.HttpProtocol
        Get
            ' Targets other than the Linux ones always report plain HTTP, whatever was stored or
            ' saved.
            If Me.IsLinux Then
                Return Me.mConnHttpProtocol
            Else
                Return Http.HttpProtocol.Http
            End If
        End Get
        Set(value As Http.HttpProtocol)
            Me.mConnHttpProtocol = value
        End Set
    End Property

    Public Property ConnHttpPort As Integer
        Get
            ' Z_TWS5 always reports port 80. The stored port is still saved and read back
            ' unchanged.
            If Me.IsTWS5 Then
                Return 80
            End If
            Return Me.mConnHttpPort
        End Get
        Set(value As Integer)
            Me.mConnHttpPort = value
        End Set
    End Property

    Public Property ConnFtpProtocol As FtpProtocol
        Get
            ' As with HTTP, targets other than the Linux ones always report plain FTP.
            If Me.IsLinux Then
                Return Me.mConnFtpProtocol
            Else
                Return FtpProtocol.Ftp
            End If
        End Get
        Set(value As FtpProtocol)
            Me.mConnFtpProtocol = value
        End Set
    End Property

    Public Property ConnFtpPort As Integer
        Get
            Return Me.mConnFtpPort
        End Get
        Set(value As Integer)
            Me.mConnFtpPort = value
        End Set
    End Property


    Public Property SlaveAddressTCP As Int32
        Get
            Return mSlaveAddressTCP
        End Get
        Set(value As Int32)
            mSlaveAddressTCP = value
        End Set
    End Property

    Public Property ModbusSlaveTcpPort As Int32
        Get
            Return mModbusSlaveTcpPort
        End Get
        Set(value As Int32)
            mModbusSlaveTcpPort = value
        End Set
    End Property


    Property ScanRate As Int32
        Get
            Return Me.mScanRate
        End Get
        Set(value As Int32)
            Me.mScanRate = value
        End Set
    End Property

    Public ReadOnly Property NumeroModuli As Integer
        Get
            ' Counts only the I/O module list; the RTU1 module held in mModuloRTU1 is not added
            ' here.
            Return Moduli.Count
        End Get
    End Property


    Public ReadOnly Property Telecontrollo As Telecontrollo
        Get
            Return mTelecontrollo
        End Get
    End Property

    Public ReadOnly Property TelecontrolloEnabled As Boolean
        Get
            ' For Z-NET, any target outside the TWS4 family, Z_MINIRTU and Z_TWS11 have no
            ' telecontrol. For ZNETIO it is False. Any other project type reaches the end of the
            ' getter and gets the Boolean default, False.
            Select Case TipoProgetto
                Case Config.TipiProgetto.ZNET
                    If Me.IsCodesys Then Return False
                    Return Not Me.IsMiniRTU
                Case Config.TipiProgetto.ZNETIO
                    Return False
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Sums each module's own occupation figure, passing every module the baud rate of the port at
    ''' index 1.
    ''' </summary>
    Public Function CalcolaOccupazione() As Double
        Dim occ As Double = 0
        For i As Int32 = 0 To NumeroModuli - 1
            occ += Moduli(i).CalcolaOccupazione(Serials(1).BaudRate)
        Next
        Return (occ)
    End Function


    ''' <summary>
    ''' Builds the serial part of mb.conf in a fresh INI, one SerialN section per port that the
    ''' target has and that Exist allows. The text is returned without being saved anywhere;
    ''' salvaFiles writes it.
    ''' </summary>
    Public ReadOnly Property MbConf As String
        Get
            Dim i As INI = New INI
            For j As Int32 = 0 To AvailableSerials - 1
                If mSerials(j).Exist Then mSerials(j).WriteToIni(i, sezSerial & j)
            Next
            Return (i.Contents)
        End Get
    End Property

    ''' <summary> 
    ''' Crea file OPC.INI
    ''' </summary>
    Public ReadOnly Property OPC_IO_INI As OPCServerData
        Get
            ' Builds the OPC server description with at most one connection. For Z-NET, that
            ' connection is TCP to IndirizzoTCP on ModbusSlaveTcpPort, and its devices come from
            ' the CPU memory maps. For ZNETIO, it uses the shared Config serial and TCP settings,
            ' with one device per I/O module.
            Dim res As OPCServerData
            Dim cd As ConnData = New ConnData

            cd.Name = mOpzioni.NomeProgetto

            Dim zynque As Boolean

            Select Case mTipoProgetto
                Case Config.TipiProgetto.ZNET

                    cd.ConnType = ZNET.Driver.TipiConnessione.ConnTCP
                    cd.RemoteHost = mIndirizzoTCP
                    cd.RemotePort = ModbusSlaveTcpPort

                    zynque = True

                Case Config.TipiProgetto.ZNETIO

                    ' Config.IsModbusTCP and Config.ParametriTcp are shared state, filled by
                    ' OpzioniTWS.ReadFromIni when the project was read.
                    If Config.IsModbusTCP Then
                        cd.ConnType = ZNET.Driver.TipiConnessione.ConnTCP
                    Else
                        cd.ConnType = ZNET.Driver.TipiConnessione.ConnCOM
                    End If

                    cd.BaudRate = Config.ParametriPsMaster.BaudRate

                    cd.Port = Config.ParametriPsMaster.Porta

                    cd.RemoteHost = Config.ParametriTcp.Address
                    cd.RemotePort = Config.ParametriTcp.Port

                    zynque = False

            End Select


            ' zynque stays False for any project type other than the two handled above, so such
            ' projects take the per-module branch.
            If zynque Then

                If Me.IsTWS4_Family Then
                    Dim dev As DevData = Me.getDeviceCpuTws4
                    cd.Devices.Add(dev)
                Else
                    Dim devs As List(Of DevData) = Me.getDeviceCpuTws5

                    cd.Devices.AddRange(devs)

                End If

            Else

                ' Modules with no published variables are left out, so the server does not get
                ' empty devices.
                For Each m As Moduli.Modulo In Me.Moduli
                    Dim d As DevData = m.OPCINIio
                    If d.Variables.Count > 0 Then
                        cd.Devices.Add(d)
                    End If
                Next

            End If

            res = New OPCServerData

            ' A connection without devices is dropped, so the result may hold no connection at
            ' all.
            If cd.Devices.Count > 0 Then
                res.ConnectionData.Add(cd)
            End If

            Return res

        End Get

    End Property

    ''' <summary>
    ''' Builds one device, named CPU, at SlaveAddressTCP. It lists the published PLC variables, then
    ''' the RTU1 variables, then each module's variables and bits. Each collection is iterated in
    ''' its default order and then returned to its standard order, so callers see the list order
    ''' unchanged afterwards.
    ''' </summary>
    Public Function getDeviceCpuTws4() As DevData

        Dim device As DevData = New DevData
        device.Name = "CPU"
        device.Address = Me.SlaveAddressTCP
        device.MaxByteData = 32

        Dim v As ZNET.Variabili.Variable
        Dim mD As VarData
        Dim m As ZNET.Moduli.Modulo

        ' PLC variables are taken without checking that the name is non-empty, unlike the module
        ' and RTU1 variables below.
        mVariables.SortDefault()
        For Each v In mVariables
            If v.IsOPC Then
                mD = New VarData()
                With mD
                    .Name = v.Nome
                    .Description = v.Descrizione
                    .Address = v.Offset

                    .DataType = ZNET.Modbus.DriverModbus.TipiDatoVar2TipoDatiModbus(v.TipoDato)
                    If v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                        .Type = OPCServerData.enVarType._Bits
                    Else
                        .Type = OPCServerData.enVarType._Registers
                    End If
                End With
                device.Variables.Add(mD)
            End If
        Next

        mVariables.SortStd()

        ' Reads RTU1 only for targets that have one; the module itself comes from Leggi or from
        ' whoever set ModuloRTU1.
        If Me.IsRTU1 Then
            m = mModuloRTU1
            m.Variables.SortDefault()
            For Each v In m.Variables
                If v.IsOPC AndAlso Not String.IsNullOrEmpty(v.Nome) Then
                    mD = New VarData()
                    With mD
                        .Name = v.Nome
                        .Description = v.Descrizione
                        .Address = v.Offset

                        If v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                            .Type = OPCServerData.enVarType._Bits
                        Else
                            .Type = OPCServerData.enVarType._Registers
                        End If
                        ' A scaled variable is published as FLOAT whatever its raw type. This
                        ' matches RicalcolaOffset, which reserves REAL-sized space for it.
                        If v.Scaled Then
                            .DataType = ZNET.Modbus.DriverModbus.TipiDatoModbus.FLOAT
                        Else

                            .DataType = ZNET.Modbus.DriverModbus.TipiDatoVar2TipoDatiModbus(v.TipoDato)
                        End If

                    End With
                    device.Variables.Add(mD)
                End If

            Next

            m.Variables.SortStd()

        End If


        '3) devices
        For Each m In Me.Moduli
            ' Sorting changes the order of the module's own list, so it is restored with SortStd
            ' straight after the loop.
            m.Variables.SortDefault()
            For Each v In m.Variables
                If v.IsOPC AndAlso Not String.IsNullOrEmpty(v.Nome) Then
                    mD = New VarData()
                    With mD
                        .Name = v.Nome
                        .Description = v.Descrizione
                        .Address = v.Offset

                        If v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                            .Type = OPCServerData.enVarType._Bits
                        Else
                            .Type = OPCServerData.enVarType._Registers
                        End If
                        If v.Scaled Then
                            .DataType = ZNET.Modbus.DriverModbus.TipiDatoModbus.FLOAT
                        Else

                            .DataType = ZNET.Modbus.DriverModbus.TipiDatoVar2TipoDatiModbus(v.TipoDato)
                        End If

                    End With
                    device.Variables.Add(mD)
                End If

            Next

            m.Variables.SortStd()

            ' Only enabled, published bits with a name are listed, each as a discrete input on the
            ' bit address RicalcolaOffset gave it.
            For Each b As ZNET.Variabili.VariableBit In m.Bits
                If b.IsOPC AndAlso b.Enabled AndAlso Not String.IsNullOrEmpty(b.Nome) Then
                    mD = New VarData
                    mD.Name = b.Nome
                    mD.Description = b.Descrizione
                    mD.Address = b.Offset
                    mD.DataType = ZNET.Modbus.DriverModbus.TipiDatoModbus.DISCRETE_INPUT
                    mD.Type = OPCServerData.enVarType._Bits
                    device.Variables.Add(mD)
                End If
            Next

        Next

        Return device
    End Function


    ''' <summary>
    ''' TWS5 variant of the CPU export. It builds three devices: Memory at 251 for the PLC
    ''' variables, then Input at 252 and Output at 253, which share the module variables and bits
    ''' between them. RTU1 is not read here. Scaled variables keep their raw data type.
    ''' </summary>
    Function getDeviceCpuTws5() As List(Of DevData)
        Dim res As List(Of DevData) = New List(Of DevData)
        Dim v As ZNET.Variabili.Variable
        Dim m As ZNET.Moduli.Modulo
        Dim mD As VarData

        ' Memory is added to the result before the module devices are built, so the list order is
        ' always Memory, Input, Output.
        Dim mem As DevData = New DevData
        mem.Name = "Memory"
        mem.Address = 251
        mem.MaxByteData = 32


        mVariables.SortDefault()
        For Each v In mVariables
            If v.IsOPC Then
                mD = New VarData()
                With mD
                    .Name = v.Nome
                    .Description = v.Descrizione
                    .Address = v.Offset
                    .DataType = ZNET.Modbus.DriverModbus.TipiDatoVar2TipoDatiModbus(v.TipoDato)
                    If v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                        .Type = OPCServerData.enVarType._Bits
                    Else
                        .Type = OPCServerData.enVarType._Registers
                    End If
                End With
                mem.Variables.Add(mD)
            End If
        Next
        mVariables.SortStd()
        res.Add(mem)


        Dim input As DevData = New DevData
        input.Name = "Input"
        input.Address = 252
        input.MaxByteData = 32

        Dim output As DevData = New DevData
        output.Name = "Output"
        output.Address = 253
        output.MaxByteData = 32

        '3) devices
        For Each m In Me.Moduli
            m.Variables.SortDefault()
            For Each v In m.Variables
                If v.IsOPC AndAlso Not String.IsNullOrEmpty(v.Nome) Then
                    mD = New VarData()
                    With mD
                        .Name = v.Nome
                        .Description = v.Descrizione
                        .Address = v.Offset
                        If v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                            .Type = OPCServerData.enVarType._Bits
                        Else
                            .Type = OPCServerData.enVarType._Registers
                        End If

                        .DataType = ZNET.Modbus.DriverModbus.TipiDatoVar2TipoDatiModbus(v.TipoDato)

                        ' A variable goes to Input when its TipoIO is In; every other value goes
                        ' to Output.
                        If v.TipoIO = ZNET.Variabili.TypeIO.In Then
                            input.Variables.Add(mD)
                        Else
                            output.Variables.Add(mD)
                        End If

                    End With

                End If

            Next

            m.Variables.SortStd()

            ' A bit goes to Input or Output according to the TipoIO of the variable it belongs to,
            ' while its data type is always DISCRETE_INPUT.
            For Each b As ZNET.Variabili.VariableBit In m.Bits
                If b.IsOPC AndAlso b.Enabled AndAlso Not String.IsNullOrEmpty(b.Nome) Then
                    mD = New VarData
                    mD.Name = b.Nome
                    mD.Description = b.Descrizione
                    mD.Address = b.Offset
                    mD.DataType = ZNET.Modbus.DriverModbus.TipiDatoModbus.DISCRETE_INPUT
                    mD.Type = OPCServerData.enVarType._Bits
                    If b.Variabile.TipoIO = ZNET.Variabili.TypeIO.In Then
                        input.Variables.Add(mD)
                    Else
                        output.Variables.Add(mD)
                    End If
                End If
            Next
        Next

        res.Add(input)
        res.Add(output)

        Return res
    End Function


    ''' <summary> 
    ''' Calcola l'indice di offset da utilizzare per una certa variabile
    ''' avente tipodato, lunghezza ed array
    ''' </summary>
    Public Function GetNewOffsetIndex(ByVal tipodato As ZNET.Variabili.TipiDatoVar, ByVal lunghezza As Int32) As Int32

        ' Returns the address for a new variable and advances the running counters; calling it
        ' changes state, so call it once per variable. Bits use mOffsetIndexD and every other type
        ' uses mOffsetIndex. lunghezza only feeds GetNumeroRegistri.
        Select Case tipodato

            Case ZNET.Variabili.TipiDatoVar.BOOL
                ' Bits are numbered one after another. With mOffsetIndexD = 5, it returns 5 and
                ' leaves 6.
                Dim ret As Integer = mOffsetIndexD
                mOffsetIndexD += 1

                Return (ret)

            Case Else
                ' Ricava la prima posizione libera in Offset
                Dim ret As Integer = mOffsetIndex

                ' Numero Registri occupato dalla variabile
                Dim NumReg As Integer = ZNET.Variabili.Functions.GetNumeroRegistri(tipodato, lunghezza)

                ' Strings, and values that take 2 or 4 registers, never start on an even index: an
                ' even start is moved forward by one. Example: for a string taking 10 registers
                ' with mOffsetIndex = 4, it returns 5 and leaves 15.
                Select Case tipodato
                    Case ZNET.Variabili.TipiDatoVar.STRING
                        ' Caso stringa

                        ' Rende pari ret se non lo è
                        If ret Mod 2 = 0 Then
                            mOffsetIndex += 1
                            ret = mOffsetIndex
                        End If
                        ' Indica che gli elementi successivi
                        ' partono da piú (NumeroVarSulModulo / 2) offset 
                        ' rispetto all'attuale
                        mOffsetIndex += NumReg
                    Case Else
                        Select Case NumReg

                            Case 2 ' Caso 16 bit
                                ' Rende pari ret se non lo è
                                If ret Mod 2 = 0 Then
                                    ' Example for a 2-register value: with mOffsetIndex = 2, it
                                    ' returns 3 and leaves 5; with 3, it returns 3 and leaves 5 as
                                    ' well.
                                    mOffsetIndex += 1
                                    ret = mOffsetIndex
                                End If
                                ' Indica che gli elementi successivi
                                ' partono da piú numreg offset 
                                ' rispetto all'attuale
                                mOffsetIndex += 2

                            Case 4 ' Caso 32 bit
                                ' Rende pari ret se non lo è
                                If ret Mod 2 = 0 Then
                                    mOffsetIndex += 1
                                    ret = mOffsetIndex
                                End If
                                ' Indica che gli elementi successivi
                                ' partono da piú (NumeroVarSulModulo / 2) offset 
                                ' rispetto all'attuale
                                mOffsetIndex += 4
                            ' A single register is taken as it comes, without moving to an odd
                            ' index.
                            Case 1 ' Caso 8 bit
                                ' Indica che gli elementi successivi
                                ' partono da piú NumeroVarSulModulo offset 
                                ' rispetto all'attuale
                                mOffsetIndex += 1
                            ' Any other register count advances the counter by only one, whatever
                            ' its size.
                            Case Else

                                mOffsetIndex += 1

                        End Select
                End Select

                Return (ret)
        End Select

    End Function

    ''' <summary>
    ''' Reassigns every address from scratch, starting both counters at 1, in a fixed order: PLC
    ''' variables, S7 data areas, RTU1 variables and bits, then each module's variables and bits.
    ''' Changing this order moves addresses already given to the device and to OPC clients. Items
    ''' that are not published get offset 0 and take no space.
    ''' </summary>
    Public Sub RicalcolaOffset()
        mOffsetIndex = 1
        mOffsetIndexD = 1

        For Each v As ZNET.Variabili.Variable In mVariables
            If v.IsOPC Then
                v.Offset = GetNewOffsetIndex(v.TipoDato, v.Lunghezza)
            Else
                v.Offset = 0
            End If
            ' Only PLC variables also copy the offset into NumRegistro.
            v.NumRegistro = v.Offset
        Next

        ' S7 variables need only IsOPC, while RTU1 and module variables must also be enabled.
        For Each s7cn As ZNET.S7.S7_Connection In mConnessioniS7
            For Each da As ZNET.S7.S7_DataArea In s7cn.DataAreas
                For Each v As ZNET.Variabili.Variable In da.Variables
                    If v.IsOPC Then
                        v.Offset = GetNewOffsetIndex(v.TipoDato, v.Lunghezza)
                    Else
                        v.Offset = 0
                    End If
                Next
            Next
        Next

        If Me.IsRTU1 Then
            For Each v As ZNET.Variabili.Variable In mModuloRTU1.Variables
                If v.Enabled AndAlso v.IsOPC Then
                    ' A scaled value is reserved as REAL with length 0, to hold the scaled number
                    ' rather than the raw register.
                    If v.Scaled Then
                        v.Offset = GetNewOffsetIndex(ZNET.Variabili.TipiDatoVar.REAL, 0)
                    Else
                        v.Offset = GetNewOffsetIndex(v.TipoDato, v.Lunghezza)
                    End If

                Else
                    v.Offset = 0
                End If
            Next

            For Each b As ZNET.Variabili.VariableBit In mModuloRTU1.Bits
                If b.Enabled AndAlso b.IsOPC Then
                    b.Offset = GetNewOffsetIndex(ZNET.Variabili.TipiDatoVar.BOOL, 0)
                Else
                    b.Offset = 0
                End If

            Next

        End If
        ' Module variables take register addresses, then that module's bits take the next bit
        ' addresses. The two counters advance independently.
        For Each m As ZNET.Moduli.Modulo In Me.Moduli

            For Each v As ZNET.Variabili.Variable In m.Variables
                If v.Enabled AndAlso v.IsOPC Then
                    If v.Scaled Then
                        v.Offset = GetNewOffsetIndex(ZNET.Variabili.TipiDatoVar.REAL, 0)
                    Else
                        v.Offset = GetNewOffsetIndex(v.TipoDato, v.Lunghezza)
                    End If

                Else
                    v.Offset = 0
                End If
            Next

            For Each b As ZNET.Variabili.VariableBit In m.Bits
                If b.Enabled AndAlso b.IsOPC Then
                    b.Offset = GetNewOffsetIndex(ZNET.Variabili.TipiDatoVar.BOOL, 0)
                Else
                    b.Offset = 0
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs two checks and logs each one's failures as a single error message. The first finds
    ''' names used twice. The second finds telecontrol references to names that do not exist. It
    ''' returns True only when both pass. As a side effect, enabled module variables with an empty
    ''' name are disabled.
    ''' </summary>
    Public Function IsVariablesOK() As Boolean
        Dim IsOK As Boolean = True
        Dim msgErr As String = TestiNs.TestiLoc.Common.VariabiliDuplicate
        For Each v As ZNET.Variabili.Variable In mVariables
            ' GetVariabileFromName returns the first variable with this name in its search order.
            ' The first holder finds itself and is not reported; every later holder finds the
            ' first one. Example: two PLC variables named P1 give one line, when the first is
            ' enabled.
            Dim altra As ZNET.Variabili.Variable = Me.GetVariabileFromName(v.Nome)
            Dim tipo As String = v.TypeToString

            If Not altra Is Nothing AndAlso Not altra Is v AndAlso altra.Enabled Then
                Dim altraTipo As String = altra.TypeToString
                msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraTipo, altra.Nome)
                IsOK = False
            End If
            ' A variable and a module bit with the same name clash too, when the bit passes its
            ' own IsOK.
            Dim altraBool As ZNET.Variabili.VariableBit = Me.GetVariabileBitFromName(v.Nome)
            If Not altraBool Is Nothing AndAlso altraBool.IsOK Then
                msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraBool.Modulo.ToString(), altraBool.Nome)
                IsOK = False
            End If

        Next

        ' Duplicazioni S7-enabled
        For Each s7cn As ZNET.S7.S7_Connection In mConnessioniS7
            ' S7 variables are checked only against other variables, not against bits.
            For Each s7da As ZNET.S7.S7_DataArea In s7cn.DataAreas
                For Each v As ZNET.Variabili.Variable In s7da.Variables
                    Dim altra As ZNET.Variabili.Variable = Me.GetVariabileFromName(v.Nome)
                    Dim tipo As String = v.TypeToString

                    If Not altra Is Nothing AndAlso Not altra Is v AndAlso altra.Enabled Then
                        Dim altraTipo As String = altra.TypeToString
                        msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraTipo, altra.Nome)
                        IsOK = False
                    End If
                Next
            Next
        Next

        ' Duplicazioni modulo-modulo
        For Each Ms As ZNET.Moduli.Modulo In mModuli

            For Each v As ZNET.Variabili.Variable In Ms.Variables
                If v.Enabled Then
                    ' An enabled module variable without a name cannot be published, so it is
                    ' disabled here rather than reported.
                    If String.IsNullOrEmpty(v.Nome) Then
                        v.Enabled = False
                    Else


                        '   Se la variabile è attiva
                        Dim altra As ZNET.Variabili.Variable = Me.GetVariabileFromName(v.Nome)
                        Dim tipo As String = v.TypeToString

                        If Not altra Is Nothing AndAlso Not altra Is v AndAlso altra.Enabled Then
                            Dim altraTipo As String = altra.TypeToString
                            msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraTipo, altra.Nome)
                            IsOK = False
                        End If
                        Dim altraBool As ZNET.Variabili.VariableBit = Me.GetVariabileBitFromName(v.Nome)
                        If Not altraBool Is Nothing AndAlso altraBool.IsOK Then
                            msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraBool.Modulo.ToString(), altraBool.Nome)
                            IsOK = False
                        End If


                    End If
                End If
            Next
        Next

        ' Duplicazioni bool-bool
        For Each Ms As ZNET.Moduli.Modulo In mModuli
            For Each b As ZNET.Variabili.VariableBit In Ms.Bits
                If b.IsOK Then
                    ' The lookup always finds a bit, this one or an earlier one with its name.
                    ' Only later duplicates are reported, naming both modules.
                    Dim altraBool As ZNET.Variabili.VariableBit = Me.GetVariabileBitFromName(b.Nome)
                    If altraBool.IsOK AndAlso Not altraBool Is b Then
                        msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", b.Modulo.ToString(), b.Nome, altraBool.Modulo.ToString(), altraBool.Nome)
                        IsOK = False
                    End If
                End If
            Next
        Next

        If Me.TelecontrolloEnabled Then
            If Me.Opzioni.IsTelecontrollo Then
                ' Computed telecontrol variables are checked only when telecontrol is both
                ' available for the target and switched on.
                For Each v As ZNET.Variabili.Variable In mTelecontrollo.VariabiliCalcolate

                    Dim altra As ZNET.Variabili.Variable = Me.GetVariabileFromName(v.Nome)
                    Dim tipo As String = v.TypeToString

                    ' No identity test here: computed variables are not in the collections
                    ' GetVariabileFromName searches, so any enabled match is a clash.
                    If Not altra Is Nothing AndAlso altra.Enabled Then
                        Dim altraTipo As String = altra.TypeToString
                        msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraTipo, altra.Nome)
                        IsOK = False
                    End If
                    Dim altraBool As ZNET.Variabili.VariableBit = Me.GetVariabileBitFromName(v.Nome)
                    If Not altraBool Is Nothing AndAlso altraBool.IsOK Then
                        msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraBool.Modulo.ToString(), altraBool.Nome)
                        IsOK = False
                    End If

                    ' Duplicazioni fra le variabili calcolate
                    altra = Me.Telecontrollo.GetVariabileFromName(v.Nome)
                    ' Duplicates among the computed variables themselves are found through
                    ' Telecontrollo's own lookup, again reported from the second holder on.
                    If Not altra Is Nothing AndAlso Not altra Is v AndAlso altra.Enabled Then
                        Dim altraTipo As String = altra.TypeToString
                        msgErr += vbCrLf & StringExtensions.FormatWith(" - ({0} - {1}) - ({2} - {3})", tipo, v.Nome, altraTipo, altra.Nome)
                        IsOK = False
                    End If


                Next
            End If
        End If


        If Not IsOK Then
            mLog.WriteError(msgErr)
        End If

        ' Controlla se tutte le variabili assegnate
        ' esistono

        Dim IsAssOK As Boolean = True

        ' The message is reset for the second check, so each error text lists only its own
        ' problems.
        msgErr = "Riferimenti a variabili non esistenti:"

        If Me.TelecontrolloEnabled Then
            If Me.Opzioni.IsTelecontrollo Then

                For Each v As ZNET.Variabili.Variable In mTelecontrollo.VariabiliCalcolate
                    ' The source of a computed variable must be a plain variable or bit, never
                    ' another computed variable.
                    If Not existVariableFromName(v.NomeVar, calcolate:=False) Then
                        Dim tipo As String = v.TypeToString
                        msgErr += vbCrLf & StringExtensions.FormatWith(" - {0} - {1}: {2}", _
                                                                       tipo, _
                                                                       v.Nome, _
                                                                       v.NomeVar)
                        IsAssOK = False
                    End If
                Next


                ' Log groups are numbered from 1 in the message, in list order.
                Dim g As Int32 = 1
                For Each gr As VarLogGroup In mTelecontrollo.GruppoVarLog
                    '
                    ' Variabili trigger
                    If gr.Trigger AndAlso Not existVariableFromName(gr.TriggerVariable, calcolate:=False) Then
                        msgErr += vbCrLf & " - Log Dati Gruppo " & g & " - " & "Variabile trigger: " & gr.TriggerVariable
                        IsAssOK = False
                    End If


                    '
                    ' Variabili log dati
                    For Each v As VarLog In gr.Variabili
                        ' Logged variables may also refer to computed variables, unlike the
                        ' trigger.
                        If Not existVariableFromName(v.NomeVar, calcolate:=True) Then
                            msgErr += vbCrLf & " - Log Dati Gruppo " & g & " - " & v.Nome & ": " & v.NomeVar
                            IsAssOK = False
                        End If
                    Next
                    g += 1


                Next

                ' SMS di comando
                For g = 0 To mTelecontrollo.ImpostazioniSMS.Variabili.Length - 1
                    ' SMS command entries left empty are skipped; the message numbers commands
                    ' from 1.
                    Dim var As String = mTelecontrollo.ImpostazioniSMS.Variabili(g)
                    If Not String.IsNullOrEmpty(var) AndAlso Not existVariableFromName(var, calcolate:=False) Then
                        msgErr += vbCrLf & " - Comando SMS " & g + 1 & " - " & "variabile: " & var
                        IsAssOK = False
                    End If
                Next

                ' SMS di stato
                For g = 0 To mTelecontrollo.ImpostazioniSMS.StatiSMS.Length - 1
                    ' Status SMS entries may refer to computed variables; both the status and the
                    ' variable are numbered from 1 in the message.
                    Dim StatoSMS As ZNET.StatiSMS = mTelecontrollo.ImpostazioniSMS.StatiSMS(g)
                    Dim i As Integer
                    For i = 0 To StatoSMS.Variabili.Length - 1
                        Dim nomevar As String = StatoSMS.Variabili(i)
                        If Not String.IsNullOrEmpty(nomevar) AndAlso Not existVariableFromName(nomevar, calcolate:=True) Then
                            msgErr += vbCrLf & " - Stato SMS " & g + 1 & " - " & "Variabile " & i + 1 & ": " & nomevar
                            IsAssOK = False
                        End If
                    Next
                Next

                ' Allarmi Digitali
                For g = 0 To mTelecontrollo.AllarmiDigitali.Count - 1
                    ' Only enabled alarms are checked, by their source name.
                    Dim ad As AllarmeDigitale = mTelecontrollo.AllarmiDigitali.Item(g)
                    If ad.Enabled Then

                        Dim nomevar As String = ad.NomeVar
                        If Not String.IsNullOrEmpty(nomevar) AndAlso Not existVariableFromName(nomevar, calcolate:=True) Then
                            msgErr += vbCrLf & " - Allarme Digitale " & ad.Nome & " - " & "Variabile: " & nomevar
                            IsAssOK = False
                        End If
                    End If

                Next

                ' Allarmi Analogici
                For g = 0 To mTelecontrollo.AllarmiAnalogici.Count - 1
                    Dim aa As AllarmeAnalogico = mTelecontrollo.AllarmiAnalogici.Item(g)
                    If aa.Enabled Then
                        Dim nomevar As String = aa.NomeVar
                        If Not String.IsNullOrEmpty(nomevar) AndAlso Not existVariableFromName(nomevar, calcolate:=True) Then
                            msgErr += vbCrLf & " - Allarme Analogico " & aa.Nome & " - " & "Variabile: " & nomevar
                            IsAssOK = False
                        End If

                    End If

                Next
            End If
        End If


        If Not IsAssOK Then
            mLog.WriteError(msgErr)
        End If

        ' Both messages are already logged at this point; the result is True only when both checks
        ' passed.
        If IsOK Then Return IsAssOK
        Return False
    End Function

    ''' <summary>
    ''' Searches in a fixed order and returns the first match: PLC variables, then each S7
    ''' connection in list order, then RTU1 when the target has one and it is set, then each module.
    ''' It returns Nothing when the name is nowhere. The duplicate checks rely on this first-match
    ''' order.
    ''' </summary>
    Public Function GetVariabileFromName(nome As String) As ZNET.Variabili.Variable
        Dim vf As ZNET.Variabili.Variable


        ' Variabili PLC
        vf = mVariables.GetVariabileFromName(nome)
        If Not vf Is Nothing Then Return vf

        ' Connessioni S7
        '    in caso ce ne siano piú di una, bisogna
        '    paralizzare le ricerche!

        For Each s7Conn As ZNET.S7.S7_Connection In mConnessioniS7
            vf = s7Conn.GetVariabileFromName(nome)
            If Not vf Is Nothing Then Return vf
        Next

        ' Variabili RTU1
        If Me.IsRTU1 AndAlso mModuloRTU1 IsNot Nothing Then

            vf = mModuloRTU1.Variables.GetVariabileFromName(nome)
            If Not vf Is Nothing Then Return vf

        End If


        ' Searches modules in list order, so an earlier module's variable hides a later one with
        ' the same name.
        For Each m As ZNET.Moduli.Modulo In mModuli
            vf = m.Variables.GetVariabileFromName(nome)
            If Not vf Is Nothing Then Return vf
        Next


        Return Nothing
    End Function

    ''' <summary>
    ''' Searches RTU1 bits first, when the target has RTU1 and it is set, then each module's bits,
    ''' returning the first whose name equals nome.
    ''' </summary>
    Public Function GetVariabileBitFromName(nome As String) As ZNET.Variabili.VariableBit
        If Me.IsRTU1 AndAlso mModuloRTU1 IsNot Nothing Then

            For Each b As ZNET.Variabili.VariableBit In mModuloRTU1.Bits
                If b.Nome = nome Then Return (b)
            Next
        End If

        For Each m As ZNET.Moduli.Modulo In mModuli
            For Each b As ZNET.Variabili.VariableBit In m.Bits
                If b.Nome = nome Then Return (b)
            Next
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' True when the name is a variable or a bit. With calcolate True, a telecontrol computed
    ''' variable also counts; for example, a name found only among computed variables gives False
    ''' with calcolate False and True with calcolate True.
    ''' </summary>
    Private Function existVariableFromName(nome As String, Optional calcolate As Boolean = False) As Boolean
        If GetVariabileFromName(nome) Is Nothing AndAlso GetVariabileBitFromName(nome) Is Nothing Then
            ' Cerco in Telecontrollo
            If calcolate Then
                If Me.Telecontrollo.GetVariabileFromName(nome) Is Nothing Then Return False
            Else
                Return False
            End If


        End If


        Return True
    End Function


    ''' <summary>
    ''' Returns the first module at this address, or Nothing; the RTU1 slot is not searched.
    ''' </summary>
    Public Function AddressToModulo(indirizzo As Integer) As ZNET.Moduli.Modulo
        For Each m As ZNET.Moduli.Modulo In Me.Moduli()
            If (m.Indirizzo = indirizzo) Then Return (m)
        Next
        Return (Nothing)
    End Function

    ''' <summary>
    ''' Same scan as AddressToModulo, reduced to a yes or no.
    ''' </summary>
    Public Function IsIndirizzoPresente(ByVal indirizzo As Integer) As Boolean
        For Each md As ZNET.Moduli.Modulo In Me.Moduli
            If md.Indirizzo = indirizzo Then
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Creates a module and, unless Config.IsRTU reports its type as RTU, adds it to Moduli. Type
    ''' -3 is a USER module with no name or settings. Type -2 is a USER module built from the
    ''' catalogue entry named tipoUser. Any other type comes from Config's module catalogue for the
    ''' given version. The module is returned in both cases.
    ''' </summary>
    Public Function AggiungiModulo(ByVal tipo As Integer, ByVal indirizzo As Integer, ByVal versione As Integer, Optional ByVal tipoUser As String = "") As ZNET.Moduli.Modulo
        ' Ricava le impostazioni di OPEN.INI
        Dim m As ZNET.Moduli.Modulo

        If tipo = -3 Then
            m = New ZNET.Moduli.USER(String.Empty, Nothing)
        ElseIf tipo = -2 Then
            m = New ZNET.Moduli.USER(tipoUser, mImpostazioniModuliUser)
        Else
            m = Config.ImpostazioniModuli.GetNewModulo(tipo, versione)
        End If

        ' RTU types are given address 0 and are not added to Moduli, so they are returned without
        ' joining the module list.
        If Config.IsRTU(tipo) Then
            m.Indirizzo = 0
            m.IndirizzoReg = m.Indirizzo
        Else
            ' Address 0 means take the first free one; Leggi always passes 0, so loaded modules
            ' get a free address before Carica reads their section.
            If indirizzo = 0 Then

                indirizzo = PrimoIndirizzoLibero
            End If


            m.Indirizzo = indirizzo
            m.IndirizzoReg = m.Indirizzo
            Moduli.Add(m)

        End If

        Return m



    End Function

    ''' <summary>
    ''' Il modulo integrato RTU1 del target (IsRTU1): Leggi lo aggiunge leggendo il progetto, frmTWS
    ''' quando si sceglie un altro target.
    ''' </summary>
    Public Function AggiungiModuloRTU1() As ZNET.Moduli.Modulo
        ' Maps each RTU1 target to its module type and creates the module through AggiungiModulo
        ' with address 0 and version 0. The caller stores the result in ModuloRTU1.
        Dim tipoM As Config.TipoModulo

        Select Case mTarget
            Case TargetType.S6001
                tipoM = Config.TipoModulo.S6001
            Case TargetType.Z_MINIRTU
                tipoM = Config.TipoModulo.MiniRTU
            Case TargetType.Z_TWS11
                tipoM = Config.TipoModulo.TWS11
            Case TargetType.Z_PASS2S_2
                tipoM = Config.TipoModulo.Z_PASS2S_IO
            Case TargetType.Z_TWS4_2
                tipoM = Config.TipoModulo.TWS4_IO
            Case TargetType.R_PASS_S
                tipoM = Config.TipoModulo.R_PASS_S
            Case TargetType.Z_TWS4_RT
                tipoM = Config.TipoModulo.Z_TWS4_RT
            Case TargetType.Z_PASS2S_RT
                tipoM = Config.TipoModulo.Z_PASS2S_RT
            Case Else
                ' Reached only for targets that fail IsRTU1, so check IsRTU1 first.
                Throw New Exception("Modulo con RTU1 sconosciuto!")
        End Select

        Return Me.AggiungiModulo(tipoM, 0, 0)
    End Function

    ''' <summary>
    ''' Removes by reference and marks the project modified; a module not in the list is only
    ''' marked.
    ''' </summary>
    Public Sub EliminaModulo(ByVal m As ZNET.Moduli.Modulo)
        Moduli.Remove(m)
        Modificato = True

    End Sub


    ''' <summary>
    ''' Writes the whole project to the given file, then regenerates the side files in its folder. A
    ''' failed INI save logs the error and stops before any side file is touched.
    ''' </summary>
    Public Sub Salva(ByVal file As String)
        ' Set first, because Opzioni.WriteToIni, the cnfXML files and salvaFiles all build paths
        ' from CartellaProgetto.
        FileProgetto = file


        Dim myI As INI = New INI(file)

        ' The INI is emptied and rebuilt, so every value must be written on each save or it is
        ' lost.
        myI.CancellaTutto()


        myI.Sezione = "Generale"

        myI.ScriviChiave("Versione", "2.5.9.0")

        myI.ScriviChiave(chNomeApp, "Z-NET4")

        ' Writes the Generale section and the window settings, and also writes Note.txt in the
        ' project folder.
        Opzioni.WriteToIni(myI)

        Dim i As Integer
        Dim j As Integer

        Select Case mTipoProgetto

            Case Config.TipiProgetto.ZNET
                ' Target is saved as its number, and Leggi accepts it back only when TargetType
                ' still defines that number.
                myI.Sezione = sezTWS

                myI.ScriviChiave(chTarget, Target)

                '
                ' Connessione FTP/HTTP/WS
                myI.ScriviChiave(chIndirizzoTCP, Me.mIndirizzoTCP)

                '
                ' Connessione TCP/IP
                myI.ScriviChiave(chTimeoutTCP, Me.mTimeoutTCP.ToString())

                myI.ScriviChiave(chConnIndirizzoTCP, Me.mConnIndirizzoTCP.ToString())

                myI.ScriviChiave(chConnUser, Me.mConnUser.ToString())

                myI.ScriviChiave(chConnPassword, Me.mConnPassword.ToString())
                myI.ScriviChiave(chConnHttpProtocol, Me.mConnHttpProtocol)
                myI.ScriviChiave(chConnPort, Me.mConnHttpPort.ToString())
                myI.ScriviChiave(chConnFtpProtocol, mConnFtpProtocol)
                myI.ScriviChiave(chConnFtpPort, Me.mConnFtpPort.ToString())


                myI.ScriviChiave(chOffsetIndex, mOffsetIndex.ToString())
                myI.ScriviChiave(chOffsetIndexD, mOffsetIndexD.ToString())


                myI.ScriviChiave("ScanRate", mScanRate.ToString())

                myI.ScriviChiave(chSlaveAddressTCP, mSlaveAddressTCP)
                myI.ScriviChiave(chIICFreq, Me.mIICFreq)
                myI.ScriviChiave(chPortHTTP, Me.mPortHTTP)
                myI.ScriviChiave(chPortFTP, Me.mPortFTP)
                myI.ScriviChiave(chPortIsaGraf, Me.mPortIsaGraf)
                myI.ScriviChiave(chProfilerFlags, Me.mProfilerFlags.ToString)
                myI.ScriviChiave(chEnableModbusTCP1, Me.mEnableModbusTCP1)
                myI.ScriviChiave(chEnableModbusTCP2, Me.mEnableModbusTCP2)
                myI.ScriviChiave(chEnableModbusTCP3, Me.mEnableModbusTCP3)
                myI.ScriviChiave(chModbusTCPPort1, Me.mModbusTCPPort1)
                myI.ScriviChiave(chModbusTCPPort2, Me.mModbusTCPPort2)
                myI.ScriviChiave(chModbusTCPPort3, Me.mModbusTCPPort3)
                myI.ScriviChiave(chTimeoutModbusTCP1, Me.mTimeoutModbusTCP1)
                myI.ScriviChiave(chTimeoutModbusTCP2, Me.mTimeoutModbusTCP2)
                myI.ScriviChiave(chTimeoutModbusTCP3, Me.mTimeoutModbusTCP3)
                myI.ScriviChiave(chSlaveAddress, Me.mSlaveAddress)
                ' Keys go into the current section as TWS0, TWS1 and so on, one per VarTWS value.
                For i = 0 To mVarTWS.Length - 1
                    myI.ScriviChiave(sezTWS & i, Me.mVarTWS(i).ToString)
                Next



                ' Each family writes only its own parameter block; the other block is not saved.
                If Me.IsTWS4_Family Then
                    ParametriStraton.WriteToIni(myI)
                End If

                If Me.IsTWS5 Then
                    ParametriTws5.WriteToIni(myI)

                End If

                ' Only the ports the target has are saved, as Serial0, Serial1 and so on; Leggi
                ' reads the same count back.
                For i = 0 To AvailableSerials - 1
                    mSerials(i).WriteToIni(myI, sezSerial & i)
                Next

                mVariables.WriteToIni(myI, sezTWS)


                ' The count is written before the connections, and Leggi creates exactly this many
                ' from it.
                myI.ScriviChiave(ZNET.TWS.chS7ConnectionNumber, mConnessioniS7.Count)
                For i = 0 To mConnessioniS7.Count - 1
                    mConnessioniS7(i).WriteToIni(myI, i)
                Next


                If Not Me.ModuloRTU1 Is Nothing Then
                    '
                    ' salva la sezione RTU1
                    ModuloRTU1.Salva(myI, sezRTU1)
                End If
                ' Modules are saved as Modulo1 to ModuloN, numbered from 1 in list order; on
                ' reading, the number only names the section.
                myI.ScriviChiave(TWS.chNumeroModuli, NumeroModuli.ToString())

                For i = 0 To NumeroModuli - 1
                    Moduli(i).Salva(myI, chModulo & (i + 1))
                Next

                ' Removes the six section names after the last module; with 3 modules, that is
                ' Modulo4 to Modulo9.
                For j = NumeroModuli + 1 To NumeroModuli + 6
                    myI.CancellaSezione(TWS.chModulo & j)
                Next

                AutomazioneWriteToIni(myI)
                mTelecontrollo.WriteToIni(myI)
                Me.Sicurezza.WriteToIni(myI)
                Me.PPP.WriteToIni(myI)
                myI.Sezione = sezUtentiPPP
                ' PPP users go in their own section: a count followed by indexed user, password
                ' and address keys.
                myI.ScriviChiave(chNumero, Secrets.Count.ToString)
                For i = 0 To Secrets.Count - 1
                    myI.ScriviChiave(chUtente & i, DirectCast(Secrets(i), SecretsPPP).Utente)
                    myI.ScriviChiave(chPassword & i, DirectCast(Secrets(i), SecretsPPP).Password)
                    myI.ScriviChiave("Indirizzo" & i, DirectCast(Secrets(i), SecretsPPP).Indirizzo)
                Next
                Me.tunnelWriteToIni(myI)

            Case Config.TipiProgetto.ZNETIO

                myI.Sezione = sezTWS

                myI.ScriviChiave(TWS.chNumeroModuli, NumeroModuli.ToString())

                For i = 0 To NumeroModuli - 1
                    Moduli(i).Salva(myI, chModulo & (i + 1))
                Next

                For j = NumeroModuli + 1 To NumeroModuli + 6
                    myI.CancellaSezione(TWS.chModulo & j)
                Next

        End Select

        ' A failure is logged and ends the save: the other files below are not written and
        ' Modificato stays set.
        Try
            myI.SaveFile()
        Catch ex As Exception
            mLog.WriteException(ex.Message)
            Return
        End Try


        ' Every cnfXML in the folder is deleted, each failure ignored, before one file per user
        ' module is written again. A user type no longer used by any module thus loses its file.
        For Each f As String In Directory.GetFiles(Me.CartellaProgetto, "*.cnfXML")
            Try
                System.IO.File.Delete(f)
            Catch ex As Exception

            End Try
        Next


        For Each m As ZNET.Moduli.Modulo In Me.Moduli
            If m.Tipo = -2 Then

                Dim MibI As New ImpostazioniUser
                MibI.Moduli.Add(m.ImpostazioniModulo)
                ' The file is named after NomeTipo, so two modules of one user type write the same
                ' file, the later overwriting the earlier.
                MibI.File = Me.CartellaProgetto & m.ImpostazioniModulo.NomeTipo & ".cnfXML"
                MibI.Save()

            End If
        Next

        salvaFiles()

        ' The recorder is written once it holds channels or already has its file.
        If mDR.Tabelle.Channels.Count > 0 OrElse IO.File.Exists(FileProgettoDR) Then mDR.Save(FileProgettoDR)

        ' The log's own settings are stored in the project file as well, after the INI has been
        ' saved.
        mLog.FileINI = file
        mLog.SalvaImpostazioni()
        ' Cleared only after every file has been written; this raises Modified.
        Modificato = False
        ' Rebuilds the user module catalogue from the cnfXML files just written.
        loadUserModule()

    End Sub

    ''' <summary>
    ''' Writes the device text files for the TWS4 family: setup, setupUser, digio_conf for targets
    ''' with digital I/O, ddns_conf when IsDDNS holds, mobile router, mb.conf, reconf_pending and
    ''' OPC_IO.INI. Other Z-NET targets get nothing here, and non-Z-NET projects get only
    ''' OPC_IO.INI. salvaSuFile logs each failed write and goes on to the next file.
    ''' </summary>
    Private Sub salvaFiles()

        Dim file As String
        Dim c As String
        Dim p As String = Me.CartellaProgetto
        If Me.IsZNET Then
            If Me.IsTWS4_Family Then
                file = p & "setup.txt"
                ' The version is set on ParametriStraton before SetupTxt is read: 14 for R_PASS_S
                ' and the two RT targets, 13 for the rest of the family.
                Me.ParametriStraton.LinuxSetupTxtVersion = "13"
                If Me.Target = TargetType.R_PASS_S OrElse Me.Target = TargetType.Z_TWS4_RT OrElse Me.Target = TargetType.Z_PASS2S_RT Then
                    Me.ParametriStraton.LinuxSetupTxtVersion = "14"
                End If
                c = Me.ParametriStraton.SetupTxt
                salvaSuFile(c, file)
                file = p & "setupUser.txt"

                c = Me.ParametriStraton.SetupUserTxt
                salvaSuFile(c, file)

                ' Each of these targets converts mModuloRTU1 to its own module class to reach
                ' DigioConfTxt; only the branch matching the current target runs.
                If Me.Target = TargetType.Z_PASS2S_2 Then
                    file = p & "digio_conf.txt"
                    Dim pd As Moduli.Z_PASS2S_IO = Me.mModuloRTU1
                    c = pd.DigioConfTxt
                    salvaSuFile(c, file)
                End If

                If Me.Target = TargetType.R_PASS_S Then
                    file = p & "digio_conf.txt"
                    Dim pd As Moduli.R_PASS_S = Me.mModuloRTU1
                    c = pd.DigioConfTxt
                    salvaSuFile(c, file)
                End If

                If Me.Target = TargetType.Z_TWS4_2 Then
                    file = p & "digio_conf.txt"
                    Dim pd As Moduli.TWS4_IO = Me.mModuloRTU1
                    c = pd.DigioConfTxt
                    salvaSuFile(c, file)
                End If

                If Me.Target = TargetType.Z_TWS4_RT Then
                    file = p & "digio_conf.txt"
                    Dim pd As Moduli.Z_TWS4_RT = Me.mModuloRTU1
                    c = pd.DigioConfTxt
                    salvaSuFile(c, file)
                End If


                If Me.Target = TargetType.Z_PASS2S_RT Then
                    file = p & "digio_conf.txt"
                    Dim pd As Moduli.Z_PASS2S_RT = Me.mModuloRTU1
                    c = pd.DigioConfTxt
                    salvaSuFile(c, file)
                End If


                If Me.IsDDNS Then
                    file = p & "ddns_conf.txt"
                    c = Me.mParametriStraton.DdnsConfTxt
                    salvaSuFile(c, file)
                End If

                file = p & "mobile_router.txt"
                c = Me.ParametriStraton.Mobile_RouterTxt
                salvaSuFile(c, file)

                file = p & "mb.conf"
                c = Me.MbConf

                salvaSuFile(c, file)

                ' Always written with conf=0 on every save.
                file = p & "reconf_pending"
                c = "conf=0"

                salvaSuFile(c, file)

                ' The OPC description is rebuilt from the current state at this point, not taken
                ' from an earlier call.
                file = p & "OPC_IO.INI"
                Me.OPC_IO_INI.Save(file)
            End If

        Else
            file = p & "OPC_IO.INI"
            Me.OPC_IO_INI.Save(file)
        End If


    End Sub

    ''' <summary>
    ''' Converts a project read from a Z-NET3 file: each variable's data type is converted, and
    ''' module array variables are split into single variables. PLC variables are converted only for
    ''' Z-NET projects, while module variables are converted for every project type.
    ''' </summary>
    Private Sub convertDataType()
        If Me.mTipoProgetto = Config.TipiProgetto.ZNET Then
            For Each v As ZNET.Variabili.Variable In mVariables
                v.ConvertDataType()
            Next

        End If

        Dim addVariabili As New List(Of ZNET.Variabili.Variable)

        For Each m As ZNET.Moduli.Modulo In Me.Moduli
            addVariabili.Clear()

            For Each v As ZNET.Variabili.Variable In m.Variables
                v.ConvertDataType()
                ' Example: an enabled INT array Temp with 3 elements at NumRegistro 10 becomes
                ' Temp1 at 10, Temp2 at 11 and Temp3 at 12; for a non-INT type, the copies sit at
                ' 12 and 14.
                If v.Enabled AndAlso v.ElementiArray > 1 Then
                    Dim addV As ZNET.Variabili.Variable

                    For i As Integer = 1 To v.ElementiArray - 1
                        ' Copia tutte le proprietà in altra variabile
                        addV = New ZNET.Variabili.Variable

                        v.CopiaTo(addV)

                        ' The copies take the name before the original is renamed, so they are
                        ' Temp2 and Temp3 and not Temp12 and Temp13.
                        addV.Nome = v.Nome & (i + 1).ToString()
                        addV.ElementiArray = 1

                        If addV.TipoDato = ZNET.Variabili.TipiDatoVar.INT Then
                            addV.NumRegistro += i
                        Else
                            addV.NumRegistro += 2 * i
                        End If
                        addVariabili.Add(addV)

                    Next
                    v.ElementiArray = 1
                    v.Nome = v.Nome & "1"

                End If
            Next

            ' The copies are added after the inner loop ends, so m.Variables is not changed while
            ' it is being enumerated; addVariabili is cleared for each module.
            For Each v As ZNET.Variabili.Variable In addVariabili
                m.Variables.Add(v)
            Next

        Next


    End Sub

    ''' <summary>
    ''' Copies the whole project folder to a sibling folder before a Z-NET3 file is converted. The
    ''' copy goes to the folder name plus .ZNet3, or .ZNet3_1, .ZNet3_2 and so on, using the first
    ''' name not yet taken.
    ''' </summary>
    Private Sub faiBackupZNet3(ByVal file As String)
        Dim p As String = Path.GetDirectoryName(file)
        Dim indb As String = p & ".ZNet3"
        Dim n As Integer = 1
        While Directory.Exists(indb)
            indb = p & ".ZNet3_" & n
            n += 1
        End While

        ' The project folder already holds the file being read; creating it again leaves it as it
        ' is.
        Directory.CreateDirectory(p)
        Landador.Utils.FileUtils.DeepCopy(p, indb)
    End Sub

    ''' <summary>
    ''' Loads the project from file and reports how it went. For an existing file it first checks
    ''' the application name and version, which may ask the user, change the text or make a backup.
    ''' It then reads the settings for the project type the extension names, loads the log settings
    ''' and the data recorder. Any exception is logged and returned as ReadResults.Exception.
    ''' targetType is used when the file holds no valid target.
    ''' </summary>
    Public Function Leggi(ByVal file As String, ByVal nuovo As Boolean, Optional ByVal targetType As TargetType = TargetType.Z_TWS4) As ReadResults
        Try
            Dim progetto As New INI(file)
            ' FileProgetto must be set first: loadUserModule and Opzioni read files from
            ' CartellaProgetto, and the catalogue must be loaded before any type -2 module is
            ' created.
            FileProgetto = file
            loadUserModule()
            progetto.File = file

            progetto.LoadFile()

            progetto.Sezione = "Generale"

            Dim nomeApp As String, versioneApp As String
            ' New projects skip the checks. So does a Versione of New, and the whole block then
            ' goes on reading as a Z-NET4 file would.
            If Not nuovo Then

                '
                ' Verifica il Nome della Applicazione
                nomeApp = progetto.LeggiChiave(chNomeApp, String.Empty)
                versioneApp = progetto.LeggiChiave("Versione", String.Empty)
                If versioneApp <> "New" Then

                    ' No application name means a file older than any accepted format; the user is
                    ' told and the read is cancelled.
                    If nomeApp = String.Empty Then
                        nomeApp = "Z-NET"

                        MessageBox.Show(StringExtensions.FormatWith(TestiNs.TestiLoc.Common.ConfTroppoVecchia, file, nomeApp), _
                                        Res.CommonRes.ZNET_Name, _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation, _
                                        MessageBoxDefaultButton.Button1 _
                                        )
                        Return (ReadResults.Cancel)
                    Else
                        Dim vers() As String


                        ' Versione must contain at least one dot with numbers on both sides;
                        ' otherwise the parse throws, and the outer Catch returns Exception.
                        vers = Split(versioneApp, ".")
                        Dim vMagg As Int32 = Int32.Parse(vers(0))
                        Dim vMin As Int32 = Int32.Parse(vers(1))


                        If nomeApp = "Z-NET4" Then

                            Dim versioneFile As Int32 = 1000 * vMagg + vMin
                            Dim attributi As New AssemblyAttributes(Reflection.Assembly.GetExecutingAssembly())
                            Dim versioneProgramma As Int32 = 1000 * attributi.VersionMajor + attributi.VersionMinor

                            If versioneFile <= versioneProgramma OrElse MessageBox.Show( _
                               StringExtensions.FormatWith(TestiNs.TestiLoc.Common.ConfNuova, vMagg, vMin, App.VersioneMaggiore, App.VersioneMinore), _
                               Res.CommonRes.ZNET_Name, _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Exclamation, _
                               MessageBoxDefaultButton.Button1 _
                               ) <> DialogResult.No Then


                            Else
                                Return (ReadResults.Errors)

                            End If

                        ElseIf nomeApp = "Z-NET3" Then

                            ' Marked now, so that convertDataType runs after everything has been
                            ' read.
                            mOldVersion = True

                            If MessageBox.Show( _
                                    StringExtensions.FormatWith(TestiNs.TestiLoc.Common.ConfVecchia, file, nomeApp), _
                                    Res.CommonRes.ZNET_Name, _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Exclamation, _
                                    MessageBoxDefaultButton.Button1 _
                                    ) = DialogResult.No Then

                                Return (ReadResults.Cancel)
                            End If

                            ' Renames old names in the file text itself before anything is parsed.
                            ' InputIsagraf becomes Input anywhere in the text. NA becomes Offset
                            ' only in the part of each line before the first equals sign, so
                            ' values are left alone.
                            progetto.Contents = progetto.Contents.Replace("InputIsagraf", "Input")
                            progetto.Contents = System.Text.RegularExpressions.Regex.Replace(progetto.Contents, "(?m)^[^=\r\n]*=", Function(k) k.Value.Replace("NA", "Offset"))
                            Dim frmTarget = New ZNET.Finestre.frmScegliTarget

                            ' The user picks the target that the converted file lacks; the folder
                            ' is backed up only after a choice is made, and Cancel leaves
                            ' everything untouched.
                            If frmTarget.ShowDialog() = DialogResult.OK Then
                                targetType = frmTarget.Target
                                Me.faiBackupZNet3(file)
                            Else
                                Return ReadResults.Cancel
                            End If

                        Else
                            MessageBox.Show( _
                                        StringExtensions.FormatWith(TestiNs.TestiLoc.Common.ConfTroppoVecchia, file, nomeApp), _
                                        Res.CommonRes.ZNET_Name, _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation, _
                                        MessageBoxDefaultButton.Button1 _
                                        )
                            Return (ReadResults.Cancel)
                        End If

                    End If

                End If

            End If

            ' The project type is the position of the extension in AppRes2.EXT_PROGETTO, compared
            ' without case. With no match, mTipoProgetto keeps its current value, ZNET on a new
            ' object.
            Dim ext As String = Path.GetExtension(file).ToLower()
            For i As Integer = 0 To AppRes2.EXT_PROGETTO.Length - 1
                If ext = AppRes2.EXT_PROGETTO(i).ToLower() Then
                    mTipoProgetto = i
                    Exit For
                End If
            Next

            ' Besides the options, this sets the shared Config TCP and Modbus settings and reads
            ' Note.txt from the project folder.
            Opzioni.ReadFromIni(progetto)

            Select Case mTipoProgetto

                Case Config.TipiProgetto.ZNET

                    progetto.Sezione = sezTWS

                    '
                    ' se file vecchio ed è stato richiesto un target
                    Dim t As Integer = progetto.LeggiChiave(chTarget, CInt(targetType))
                    ' A stored -1 means Z_TWS4. A number TargetType defines is taken as it is.
                    ' Anything else, and a missing key, gives the targetType argument. mTarget
                    ' must be set here, because every Is… check below reads it.
                    If t = -1 Then

                        ' Se è un file vecchio, imposta Z-TWS4
                        mTarget = TargetType.Z_TWS4
                    ElseIf [Enum].IsDefined(GetType(TargetType), t) Then
                        mTarget = t
                    Else
                        mTarget = targetType
                    End If


                    '
                    ' INDIRIZZO PLC
                    ' Indirizzi TCP
                    mIndirizzoTCP = progetto.LeggiChiave(chIndirizzoTCP, Config.Costante.TWS.IndirizzoTCP)

                    Me.mSlaveAddressTCP = progetto.LeggiChiave(chSlaveAddressTCP, 1)
                    mIICFreq = progetto.LeggiChiave(chIICFreq, TWS.NUM_TUNNEL_PROTOCOLS)
                    mPortHTTP = progetto.LeggiChiave(chPortHTTP, 80)
                    mPortFTP = progetto.LeggiChiave(chPortFTP, 21)
                    mPortIsaGraf = progetto.LeggiChiave(chPortIsaGraf, 1100)
                    mProfilerFlags = progetto.LeggiChiave(chProfilerFlags, Config.Costante.TWS.ProfilerFlags)
                    mEnableModbusTCP1 = progetto.LeggiChiave(chEnableModbusTCP1, True)
                    mEnableModbusTCP2 = progetto.LeggiChiave(chEnableModbusTCP2, False)
                    mEnableModbusTCP3 = progetto.LeggiChiave(chEnableModbusTCP3, False)
                    mModbusTCPPort1 = progetto.LeggiChiave(chModbusTCPPort1, 502)
                    mModbusTCPPort2 = progetto.LeggiChiave(chModbusTCPPort2, 503)
                    mModbusTCPPort3 = progetto.LeggiChiave(chModbusTCPPort3, 504)
                    mTimeoutModbusTCP1 = progetto.LeggiChiave(chTimeoutModbusTCP1, 0)
                    mTimeoutModbusTCP2 = progetto.LeggiChiave(chTimeoutModbusTCP2, 0)
                    mTimeoutModbusTCP3 = progetto.LeggiChiave(chTimeoutModbusTCP3, 0)
                    mSlaveAddress = progetto.LeggiChiave(chSlaveAddress, 1)

                    'Varie TWS
                    ' Keys are sezTWS followed by the index, for example sezTWS & 0; a missing key reads 0.
                    For i As Integer = 0 To mVarTWS.Length - 1
                        mVarTWS(i) = progetto.LeggiChiave(sezTWS & i, 0)
                    Next

                    '
                    ' INDIRIZZO CONNESSIONE
                    ' Connessione TCP/IP

                    mTimeoutTCP = progetto.LeggiChiave(chTimeoutTCP, Config.Costante.TWS.TimeoutTCP)

                    mConnIndirizzoTCP = progetto.LeggiChiave(chConnIndirizzoTCP, Config.Costante.TWS.IndirizzoTCP)

                    ' Utente per connesione FTP

                    mConnHttpProtocol = CType(progetto.LeggiChiave(chConnHttpProtocol, CInt(Http.HttpProtocol.Http)), Http.HttpProtocol)
                    mConnHttpPort = progetto.LeggiChiave(chConnPort, 80)
                    ' Depends on the target just read: RT and cybersecurity targets default to
                    ' SFTP on port 22, while the rest default to FTP on port 21. Stored keys win
                    ' in both cases.
                    If Me.IsRT OrElse Me.HasCyberSec Then
                        mConnFtpProtocol = CType(progetto.LeggiChiave(chConnFtpProtocol, CInt(FtpProtocol.Sftp)), FtpProtocol)
                        mConnFtpPort = progetto.LeggiChiave(chConnFtpPort, 22)
                    Else
                        mConnFtpProtocol = CType(progetto.LeggiChiave(chConnFtpProtocol, CInt(FtpProtocol.Ftp)), FtpProtocol)
                        mConnFtpPort = progetto.LeggiChiave(chConnFtpPort, 21)

                    End If

                    ' Default credentials depend on the family, and MiniRTU and Z_TWS11 default
                    ' like TWS5. Targets in neither family keep the current credentials and read
                    ' neither parameter block.
                    If Me.IsTWS4_Family Then
                        If Me.IsMiniRTU Then
                            mConnUser = progetto.LeggiChiave(chConnUser, "admin")
                            mConnPassword = progetto.LeggiChiave(chConnPassword, "admin")
                        Else
                            mConnUser = progetto.LeggiChiave(chConnUser, "user")
                            mConnPassword = progetto.LeggiChiave(chConnPassword, "123456")
                        End If
                        ParametriStraton.ReadFromIni(progetto)
                    End If

                    If Me.IsTWS5 Then
                        mConnUser = progetto.LeggiChiave(chConnUser, "admin")
                        mConnPassword = progetto.LeggiChiave(chConnPassword, "admin")
                        ParametriTws5.ReadFromIni(progetto)
                    End If

                    ' The counters are restored so that new variables are placed after those
                    ' already in the file.
                    mOffsetIndex = progetto.LeggiChiave(chOffsetIndex, 1)
                    mOffsetIndexD = progetto.LeggiChiave(chOffsetIndexD, 1)

                    mScanRate = progetto.LeggiChiave("ScanRate", Config.Costante.TWS.ScanRate)


                    ' Reads only the ports this target has; the list built in the constructor
                    ' always holds four entries, enough for every target.
                    For i As Integer = 0 To AvailableSerials - 1
                        mSerials(i).ReadFromIni(progetto, i)
                    Next

                    ' PLC variables are read from the TWS section, as Salva wrote them.
                    mVariables.ReadFromIni(progetto, sezTWS)

                    ' Cleared first so a second Leggi on the same object does not add to the
                    ' previous connections.
                    mConnessioniS7.Clear()
                    For i As Integer = 0 To progetto.LeggiChiave(chS7ConnectionNumber, 0) - 1
                        Dim cn As New ZNET.S7.S7_Connection(Me)
                        cn.ReadFromIni(progetto, i)
                        mConnessioniS7.Add(cn)
                    Next

                    '
                    ' Caricamento del modulo integrato RTU1
                    If Me.IsRTU1 Then
                        ' The module is rebuilt to match the target and then loads its settings
                        ' from the RTU1 section. Assigning Modificato raises Modified.
                        Me.ModuloRTU1 = Me.AggiungiModuloRTU1()
                        Me.ModuloRTU1.Carica(progetto, sezRTU1)

                        Me.Modificato = nuovo
                    Else
                        ' Targets without RTU1 drop any module left from earlier.
                        Me.ModuloRTU1 = Nothing
                    End If

                    ' The count decides how many Modulo sections are read; sections past it are
                    ' ignored.
                    Dim nm As Int32 = progetto.LeggiChiave(chNumeroModuli, 0)

                    For i As Integer = 1 To nm
                        ' For most failures, each module has its own Try: the error is logged and
                        ' the next module is read.
                        Try
                            Dim m As ZNET.Moduli.Modulo
                            Dim tipom As Int32, tipom2 As Int32 = -1, vers As Int32

                            progetto.Sezione = chModulo & i
                            vers = progetto.LeggiChiave("Versione", 0)
                            '
                            ' Controlla se esiste la nuova chiave "Tipo2" in modo da capire se leggere il nuovo tipo o quelo vecchio
                            tipom2 = progetto.LeggiChiave("Tipo2", -1)
                            ' Tipo2 is preferred. Without it, the old Tipo is mapped: 100 becomes
                            ' -2 and 99 becomes -3. Example: an old section with Tipo=100 loads as
                            ' a catalogue USER module. A section with neither key is skipped.
                            If tipom2 = -1 Then
                                ' se non esiste la nuova chiave legge la vecchia
                                tipom = progetto.LeggiChiave("Tipo", -1)
                                If tipom = -1 Then
                                    ' se non esiste neanche la vecchia forse c'è qualche problema... continua al prossimo modulo
                                    Continue For
                                Else
                                    ' se la legge da quella vecchia fa il cast con il nuovo modulo USER: da 100 --> -2
                                    If tipom = 100 Then tipom = -2
                                    If tipom = 99 Then tipom = -3
                                End If
                            Else
                                ' se esiste legge la vecchia all'interno della nuova (USER: tipom=-1, tipom2=-2)
                                tipom = tipom2
                            End If

                            ' qui viene istanziato il nuovo modulo USER leggendo il tipo salvato (nome della periferica)
                            ' questa lettura sarà trasparente se il salvataggio viene fatto con versione nuova
                            If tipom = -2 Then
                                ' If creating a catalogue USER module throws, the error is logged
                                ' and the whole read stops with Errors, leaving the project partly
                                ' filled.
                                Try
                                    m = AggiungiModulo(tipom, 0, 0, progetto.LeggiChiave("NomeTipo", String.Empty))
                                Catch ex As Exception
                                    mLog.WriteError(ex.Message)
                                    Return (ReadResults.Errors)
                                End Try
                            Else
                                m = AggiungiModulo(tipom, 0, vers)
                            End If

                            ' Carica reads the module's own section; the address given by
                            ' AggiungiModulo comes before it.
                            m.Carica(progetto, chModulo & i)
                        Catch ex As Exception
                            mLog.WriteException(ex.ToString())
                        End Try
                    Next

                    AutomazioneReadFromIni(progetto)
                    mTelecontrollo.ReadFromIni(progetto)
                    Sicurezza.ReadFromIni(progetto)

                    'Dati PPP 
                    PPP.ReadFromIni(progetto)

                    'utenti PPP
                    progetto.Sezione = sezUtentiPPP
                    ' Users are read by index up to the stored count. A missing key falls back to
                    ' text made of the key prefix and the index.
                    For i As Integer = 0 To progetto.LeggiChiave(chNumero, 0) - 1
                        Dim secretPPP As New SecretsPPP
                        secretPPP.Utente = progetto.LeggiChiave(chUtente & i, chUtente & i)
                        secretPPP.Password = progetto.LeggiChiave(chPassword & i, "Password" & i)
                        secretPPP.Indirizzo = progetto.LeggiChiave("Indirizzo" & i, "Indirizzo" & i)
                        Secrets.Add(secretPPP)
                    Next

                    'tunnel 
                    tunnelReadFromIni(progetto)

                Case Config.TipiProgetto.ZNETIO

                    Dim nm As Int32

                    progetto.Sezione = sezTWS

                    nm = progetto.LeggiChiave(chNumeroModuli, 0)

                    ' Unlike the Z-NET branch, a module failure here is not caught per module: it
                    ' ends the read through the outer Catch with Exception.
                    For i As Integer = 1 To nm
                        Dim m As ZNET.Moduli.Modulo
                        Dim tipom As Int32, tipom2 As Int32 = -1, vers As Int32

                        progetto.Sezione = chModulo & i
                        vers = progetto.LeggiChiave("Versione", 0)
                        '
                        ' Controlla se esiste la nuova chiave "Tipo2" in modo da capire se leggere il nuovo tipo o quelo vecchio
                        tipom2 = progetto.LeggiChiave("Tipo2", -1)
                        If tipom2 = -1 Then
                            ' se non esiste la nuova chiave legge la vecchia
                            tipom = progetto.LeggiChiave("Tipo", -1)
                            If tipom = -1 Then
                                ' se non esiste neanche la vecchia forse c'è qualche problema... continua al prossimo modulo
                                Continue For
                            Else
                                ' se la legge da quella vecchia fa il cast con il nuovo modulo USER: da 100 --> -2
                                If tipom = 100 Then tipom = -2
                                If tipom = 99 Then tipom = -3
                            End If
                        Else
                            ' se esiste legge la vecchia all'interno della nuova (USER: tipom=-1, tipom2=-2)
                            tipom = tipom2
                        End If

                        ' qui viene istanziato il nuovo modulo USER leggendo il tipo salvato (nome della periferica)
                        ' questa lettura sarà trasparente se il salvataggio viene fatto con versione nuova
                        If tipom = -2 Then
                            Try
                                m = AggiungiModulo(tipom, 0, 0, progetto.LeggiChiave("NomeTipo", String.Empty))
                            Catch ex As Exception
                                mLog.WriteError(ex.Message)
                                Return (ReadResults.Errors)
                            End Try
                        Else
                            m = AggiungiModulo(tipom, 0, vers)
                        End If


                        m.Carica(progetto, chModulo & i)
                    Next

            End Select


            ' Log settings are read from the same project file, after the project itself.
            mLog.FileINI = file
            mLog.LeggiImpostazioni()

            If mOldVersion Then

                ' The converted variables are not marked as saved, so the modified flag stays as
                ' it was.
                convertDataType()

            Else
                ' Set directly, so no Modified event fires for a normal load.
                mModificato = nuovo

            End If

            ' The project's data recorder, when it has one; otherwise an empty recorder for this file.
            If IO.File.Exists(FileProgettoDR) Then
                ' The recorder file beside the project is restored when present; otherwise an
                ' empty recorder is bound to that path, so a later Salva knows where to write.
                mDR = ZNET.DataRec.DataRecorder.Restore(FileProgettoDR)
            Else
                mDR = New ZNET.DataRec.DataRecorder
                mDR.File = FileProgettoDR
            End If

        Catch ex As Exception
            mLog.WriteException(ex.ToString())

            Return (ReadResults.Exception)

        End Try

        Return (ReadResults.OK)


    End Function

    ''' <summary>
    ''' Writes text to a file and logs a failure instead of throwing, so one file that cannot be
    ''' written does not stop salvaFiles.
    ''' </summary>
    Friend Sub salvaSuFile(ByVal s As String, ByVal file As String)
        Try
            Landador.Utils.FileUtils.WriteToFile(s, file, True)
        Catch ex As Exception
            mLog.WriteError(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the user module catalogue from every *.cnfXML in the project folder. A type name
    ''' already present is logged and the later copy dropped. A file that cannot be restored is
    ''' logged and skipped. The name list and the empty fixed descriptions are then filled from the
    ''' catalogue.
    ''' </summary>
    Private Sub loadUserModule()
        mImpostazioniModuliUser.Moduli.Clear()
        For Each f As String In Directory.GetFiles(Me.CartellaProgetto, "*.cnfXML")
            Try
                Dim I As ImpostazioniUser = ImpostazioniUser.Restore(f)
                For i2 As Integer = 0 To I.Moduli.Count - 1
                    Dim m As ImpostazioniModulo = I.Moduli(i2)
                    ' The first file that defines a NomeTipo wins; file order is the order
                    ' Directory.GetFiles returns.
                    If Me.mImpostazioniModuliUser.IsPresent(m.NomeTipo) Then
                        mLog.WriteError(StringExtensions.FormatWith(TestiNs.TestiLoc.Common.UserModulePresent, m.NomeTipo))
                    Else
                        mImpostazioniModuliUser.Moduli.Add(m)
                    End If

                Next
            Catch ex As Exception
                mLog.WriteError(ex.ToString)
            End Try

        Next

        mNomiModuliUser.Clear()
        Dim mod1 As ImpostazioniModulo
        For i As Integer = 0 To mImpostazioniModuliUser.Moduli.Count - 1
            mod1 = mImpostazioniModuliUser.Moduli(i)
            mNomiModuliUser.Add(mod1.NomeTipo)

            For Each v As ZNET.Variabili.Variable In mod1.Variables
                ' A variable without a fixed description takes its ID, so every catalogue variable
                ' has one.
                If String.IsNullOrEmpty(v.DescrizioneFissa) Then
                    v.DescrizioneFissa = v.ID
                End If

            Next
        Next
    End Sub


    Public ReadOnly Property NomiModuliUser As List(Of String)
        Get
            Return Me.mNomiModuliUser
        End Get
    End Property

    Public ReadOnly Property ImpostazioniModuliUser As ImpostazioniUser
        Get
            Return mImpostazioniModuliUser
        End Get
    End Property

    ''' <summary>
    ''' Builds the Codesys PLC configuration. The diagnostics address is set, then each module is
    ''' asked for its _MODULE entry. Every module gets the bit and word starting values of 1024, the
    ''' allocation table start of 14340 and a Modbus slave offset of 0. A module returning Nothing
    ''' is left out.
    ''' </summary>
    Public Function GetCodesysConfiguration() As ZNET.Codesys.PLC_CONFIGURATION
        Dim res As New ZNET.Codesys.PLC_CONFIGURATION
        Dim _2_bit As Int32 = 1024
        Dim _2_word As Int32 = 1024
        Dim _ALLOCTABLE_confmem As Int32 = 14340
        Dim _ModbusTCPSlaveOffset = 0

        res.Modules(0)._IECDIAG = 14336

        ' per ogni periferica integrata, aggiungere _MODULE
        For Each m As Moduli.Modulo In Me.mModuli
            Dim _m As Codesys._MODULE
            _m = m.CodesysModuleIDAL(_2_bit, _2_word, _ALLOCTABLE_confmem, _ModbusTCPSlaveOffset)
            If _m IsNot Nothing Then
                res.Modules(0).Modules.Add(_m)

            End If


        Next


        Return res
    End Function

    Public Function GetTagsXml(config As ZNET.Codesys.PLC_CONFIGURATION) As String


        Dim strxml As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<tags>" & vbCrLf

        ' per ogni periferica integrata, aggiungere _MODULE
        For Each cm As Codesys._MODULE In config.Modules
            ' Only the top-level modules of the configuration are read here.
            strxml += cm.Tags
        Next

        Dim v As ZNET.Variabili.Variable
        For Each v In mVariables
            If v.IsOPC Then
                ' prot1://M?2?ubyte

                Dim resourceLocator As String

                ' Register type 0 is addressed by byte through BoolAddressByte.
                If v.TipoRegistro = 0 Then
                    resourceLocator = "prot1://M?" & v.BoolAddressByte & "?" & v.TipoDatoToJMobile
                Else
                    ' Other registers use a byte address of twice the zero-based register;
                    ' OffsetBase0 = 5 gives M?10.
                    resourceLocator = "prot1://M?" & (v.OffsetBase0 * 2) & "?" & v.TipoDatoToJMobile
                End If
                ' The XML literal escapes the name and locator, so special characters in a
                ' variable name stay valid XML.
                Dim tag As XElement = <tag>
                                          <name><%= v.Nome %></name>
                                          <resourceLocator><%= resourceLocator %></resourceLocator>
                                          <refreshTime>500</refreshTime>
                                          <active>true</active>
                                      </tag>

                strxml += tag.ToString

            End If
        Next

        Dim n As ZNET.Variabili.Variable
        Dim b As ZNET.Variabili.VariableBit
        Dim m As ZNET.Moduli.Modulo

        For Each m In Me.Moduli
            m.Variables.SortDefault()
            For Each n In m.Variables

                ' Module variables need only a name here, with no IsOPC or Enabled check, unlike
                ' the PLC variables above.
                If Not String.IsNullOrEmpty(n.Nome) Then

                    Dim resourceLocator As String

                    Dim ioLetter As String

                    If n.TipoIO = ZNET.Variabili.TypeIO.In Then
                        ioLetter = "I"
                    Else
                        ioLetter = "Q"
                    End If

                    If n.TipoRegistro = 0 Then
                        resourceLocator = "prot1://" & ioLetter & "?" & n.BoolAddressByte & "?" & n.TipoDatoToJMobile
                    Else
                        resourceLocator = "prot1://" & ioLetter & "?" & (n.OffsetBase0 * 2) & "?" & n.TipoDatoToJMobile
                    End If

                    Dim tag As XElement = <tag>
                                              <name><%= n.Nome %></name>
                                              <resourceLocator><%= resourceLocator %></resourceLocator>
                                              <refreshTime>500</refreshTime>
                                              <active>true</active>
                                          </tag>

                    strxml += tag.ToString
                End If
            Next
            m.Variables.SortStd()

            For Each b In m.Bits
                If b.Enabled AndAlso Not String.IsNullOrEmpty(b.Nome) Then

                    Dim ioLetter As String

                    If b.Variabile.TipoIO = ZNET.Variabili.TypeIO.In Then
                        ioLetter = "I"
                    Else
                        ioLetter = "Q"
                    End If

                    Dim resourceLocator = "prot1://" & ioLetter & "?" & b.BoolAddressByte & "?boolean"

                    Dim tag As XElement = <tag>
                                              <name><%= b.Nome %></name>
                                              <resourceLocator><%= resourceLocator %></resourceLocator>
                                              <refreshTime>500</refreshTime>
                                              <active>true</active>
                                          </tag>

                    strxml += tag.ToString
                End If
            Next

        Next


        ' The closing tag goes on its own line, matching the opening header.
        strxml += vbCrLf & "</tags>" & vbCrLf

        Return strxml
    End Function

    ''' <summary> 
    ''' Sezione [Generale] dei progetti MB.* e ZPROG.* e RTU.*
    ''' </summary>
    Partial Public Class OpzioniTWS

        ''' <summary>
        ''' Keys written partly in [TWS] and partly in the window settings section. ReadFromIni and
        ''' WriteToIni must agree on these names.
        ''' </summary>
        Const chIsSysLog As String = "IsSysLog"
        Const chSyslogAddress As String = "SyslogAddress"
        Const chIsTelecontrollo As String = "IsTelecontrollo"

        ' SO SE SONO UN MODULO RTU SEPARATO
        Const chZprogIsEthernet As String = "ZprogIsEthernet"

        Const chBloccoBaudrate As String = "BloccoBaudrate"
        Const chBloccoColonnaInput As String = "BloccoColonnaInput"
        Const chUploadZipToTarget As String = "UploadZipToTarget"
        Const chComplexVarSeparateSegment As String = "ComplexVarSeparateSegment"
        Const chFTPRetryEnabled As String = "FTPRetryEnabled"
        Const chShowAllVar As String = "ShowAllVar"


        Const sezImpostazioniFinestra As String = "Impostazioni Finestra"

        ''' <summary>
        ''' The owning project, used for the project type, telecontrol availability, the project
        ''' folder and the log.
        ''' </summary>
        Dim mParent As TWS


        ''' <summary>
        ''' The getter answers False whenever the target has no telecontrol, while the stored flag
        ''' is kept and saved unchanged.
        ''' </summary>
        Public Property IsTelecontrollo As Boolean
            Get
                If mParent.TelecontrolloEnabled Then
                    Return mIsTelecontrollo
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                mIsTelecontrollo = value
            End Set
        End Property

        Public Property IsSyslog As Boolean
            Get
                Return mIsSyslog
            End Get
            Set(value As Boolean)
                mIsSyslog = value
            End Set
        End Property

        Public Property SyslogAddress As String
            Get
                Return mSyslogAddress
            End Get
            Set(value As String)
                mSyslogAddress = value
            End Set
        End Property

        Public Property ShowAllVar As Boolean
            Get
                Return mShowAllVar
            End Get
            Set(value As Boolean)
                mShowAllVar = value
            End Set
        End Property

        Dim mIsTelecontrollo As Boolean

        Dim mMaxChannels As Integer

        '
        ' Controlla se la comunicazione e zprog.exe avviene tramite ethernet
        ' 
        '
        Dim mZprogIsEthernet As Boolean = True


        ' La seguente variabile se a True 
        ' blocca la scelta del baudrate per
        ' le periferiche che utilizzano le porte
        ' PER ORA SOLO PER ZPROG.*
        Dim mBloccoBaudrate As Boolean = True


        ' La seguente variabile se a True 
        ' blocca la possibilità di cambiare
        ' le colonne della tabella Variabili
        Dim mBloccoColonnaInput As Boolean = True

        ' La seguente variabile se a True 
        ' abilita tentativi singoli con riconnessione
        ' in caso di errori multipli con upload in 
        ' formato zip (solo Stratón-based)
        Dim mFTPRetryEnabled As Boolean = False
        ' La seguente variabile se a True 
        ' visualizza tutte le variabili anche quelle 
        ' non aperte sui moduli
        Dim mShowAllVar As Boolean = False

        'Nome e autore progetto
        Public Property NomeProgetto As String
        Public Property AutoreProgetto As String

        'Date e note progetto
        Public Property DataCreazione As Date
        Public Property DataUltimaModifica As Date
        Public Property Note As String

        Dim mUploadZipToTarget As Boolean = True

        Dim mComplexVarSeparateSegment As Boolean = False

        Dim mIsSyslog As Boolean

        Dim mSyslogAddress As String

        Dim mParametriTcp As ParametriTCP = New ParametriTCP


        Public Property ZprogIsEthernet As Boolean
            Get
                Return Me.mZprogIsEthernet
            End Get
            Set(value As Boolean)
                Me.mZprogIsEthernet = value
            End Set
        End Property


        ''' <summary>
        ''' Only Z-NET projects report True; other types report False even when True is stored, and
        ''' WriteToIni saves what the getter reports.
        ''' </summary>
        Public Property BloccoBaudrate As Boolean
            Get
                If Me.mBloccoBaudrate AndAlso mParent.TipoProgetto = Config.TipiProgetto.ZNET Then Return True
                Return False
            End Get
            Set(value As Boolean)
                Me.mBloccoBaudrate = value
            End Set
        End Property

        Public Property BloccoColonnaInput As Boolean
            Get
                Return Me.mBloccoColonnaInput
            End Get
            Set(value As Boolean)
                Me.mBloccoColonnaInput = value
            End Set
        End Property


        ''' <summary>
        ''' Same rule as BloccoBaudrate: outside Z-NET the flag reads, and is saved as, False.
        ''' </summary>
        Public Property FTPRetryEnabled As Boolean
            Get
                If Me.mFTPRetryEnabled AndAlso mParent.TipoProgetto = Config.TipiProgetto.ZNET Then Return True
                Return False
            End Get
            Set(value As Boolean)
                Me.mFTPRetryEnabled = value
            End Set
        End Property

        Public ReadOnly Property ParametriTcp As ParametriTCP
            Get
                Return mParametriTcp
            End Get
        End Property

        Public Property UploadZipToTarget As Boolean
            Get
                Return Me.mUploadZipToTarget
            End Get
            Set(value As Boolean)
                Me.mUploadZipToTarget = value
            End Set
        End Property

        Public Property ComplexVarSeparateSegment As Boolean
            Get
                Return Me.mComplexVarSeparateSegment
            End Get
            Set(value As Boolean)
                Me.mComplexVarSeparateSegment = value
            End Set
        End Property

        ' ***** MEMBERS *****

        Friend Sub New(t As TWS)
            mParent = t
        End Sub


        ''' <summary>
        ''' Reads the Generale, [TWS] and window settings sections, then puts back the section the
        ''' caller had selected, so the caller's next reads still land in its own section. Besides
        ''' its own fields, it sets the shared Config.IsModbusTCP and, when an address is present,
        ''' Config.ParametriTcp.
        ''' </summary>
        Public Sub ReadFromIni(ini As INI)
            If ini Is Nothing Then Return

            Dim sez As String = ini.Sezione

            ini.Sezione = "Generale"

            ' Without stored values, the project name is the file name without extension and the
            ' author is the current user name from Config.
            Me.NomeProgetto = ini.LeggiChiave("NomeProgetto", IO.Path.GetFileNameWithoutExtension(ini.File))
            Me.AutoreProgetto = ini.LeggiChiave("AutoreProgetto", Config.GetUserName())

            ' The default is Now in the current culture's text. If invariant parsing rejects it,
            ' or rejects a stored value, the Catch still gives Now.
            Try
                Me.DataCreazione = Date.Parse(ini.LeggiChiave("DataCreazione", Now.ToString), System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Catch ex As Exception
                Me.DataCreazione = Now
            End Try

            Try
                Me.DataUltimaModifica = Date.Parse(ini.LeggiChiave("DataUltimaModifica", Now.ToString), Globalization.DateTimeFormatInfo.InvariantInfo)
            Catch ex As Exception
                Me.DataUltimaModifica = Now
            End Try

            ini.Sezione = TWS.sezTWS

            ' These three keys live in [TWS], not in Generale.
            Me.mIsSyslog = ini.LeggiChiave(chIsSysLog, False)
            Me.mSyslogAddress = ini.LeggiChiave(chSyslogAddress, "0.0.0.0")

            mIsTelecontrollo = ini.LeggiChiave(chIsTelecontrollo, False)

            ' Note.txt must sit in the project folder, so CartellaProgetto must be set before this
            ' is called; a missing or unreadable file gives empty notes.
            Dim n As String = mParent.CartellaProgetto & "Note.txt"

            Try
                Me.Note = Landador.Utils.FileUtils.ReadFromFile(n)
            Catch ex As Exception
                Me.Note = String.Empty
            End Try

            ini.Sezione = sezImpostazioniFinestra
            Me.ZprogIsEthernet = ini.LeggiChiave(chZprogIsEthernet, True)
            Me.BloccoBaudrate = ini.LeggiChiave(chBloccoBaudrate, True)
            Me.BloccoColonnaInput = ini.LeggiChiave(chBloccoColonnaInput, True)
            Me.UploadZipToTarget = ini.LeggiChiave(chUploadZipToTarget, True)
            Me.ComplexVarSeparateSegment = ini.LeggiChiave(chComplexVarSeparateSegment, False)
            Me.FTPRetryEnabled = ini.LeggiChiave(chFTPRetryEnabled, False)
            Me.ShowAllVar = ini.LeggiChiave(chShowAllVar, False)
            mIsDataRecorder = ini.LeggiChiave(chIsDataRecorder, False)

            ' Config.IsModbusTCP is shared by the program; a missing key keeps its current value.
            Config.IsModbusTCP = ini.LeggiChiave(Config.chIsModbusTCP, Config.IsModbusTCP)
            With Me.mParametriTcp
                .ReadFromIni(ini, "TCPSlave")

                ' Config's TCP settings are replaced only when the project stores an address, so
                ' an empty TCPSlave section leaves them as they were.
                If Not String.IsNullOrEmpty(.Address) Then

                    Config.ParametriTcp.Address = .Address
                    Config.ParametriTcp.Port = .Port
                    Config.ParametriTcp.Timeout = .Timeout


                End If
            End With

            ' Restoring the caller's section is what lets Leggi go on reading after this call.
            ini.Sezione = sez


        End Sub

        ''' <summary>
        ''' Mirror of ReadFromIni that also stamps the modification date, writes Note.txt and copies
        ''' the shared Config TCP settings into the TCPSlave section. It puts back the caller's
        ''' section at the end.
        ''' </summary>
        Public Sub WriteToIni(ini As INI)
            If ini Is Nothing Then Return

            Dim sez As String = ini.Sezione

            ini.Sezione = "Generale"

            ini.ScriviChiave("NomeProgetto", Me.NomeProgetto)
            ini.ScriviChiave("AutoreProgetto", Me.AutoreProgetto)
            ini.ScriviChiave("DataCreazione", Me.DataCreazione.ToString(Globalization.DateTimeFormatInfo.InvariantInfo))
            ' Every save stamps the current time, so saving without changes still changes the
            ' file.
            Me.DataUltimaModifica = Now
            ini.ScriviChiave("DataUltimaModifica", Me.DataUltimaModifica.ToString(Globalization.DateTimeFormatInfo.InvariantInfo))

            ini.Sezione = TWS.sezTWS

            ini.ScriviChiave(chIsSysLog, Me.mIsSyslog)
            ini.ScriviChiave(chSyslogAddress, Me.mSyslogAddress)
            ' The raw flag is written, not the gated getter, so a setting made on a target without
            ' telecontrol survives the save.
            ini.ScriviChiave(chIsTelecontrollo, mIsTelecontrollo)

            Try
                ' A failed notes write is logged and the rest of the INI is still written.
                Landador.Utils.FileUtils.WriteToFile(Me.Note, mParent.CartellaProgetto & "Note.txt", True)
            Catch ex As Exception
                mParent.mLog.WriteError(ex.Message)
            End Try


            ini.Sezione = sezImpostazioniFinestra
            ini.ScriviChiave(chZprogIsEthernet, Me.ZprogIsEthernet)
            ' The getters are written here, so BloccoBaudrate and FTPRetryEnabled are saved as
            ' False outside Z-NET projects.
            ini.ScriviChiave(chBloccoBaudrate, Me.BloccoBaudrate)
            ini.ScriviChiave(chBloccoColonnaInput, Me.BloccoColonnaInput)
            ini.ScriviChiave(chUploadZipToTarget, Me.UploadZipToTarget)
            ini.ScriviChiave(chComplexVarSeparateSegment, Me.ComplexVarSeparateSegment)
            ini.ScriviChiave(chFTPRetryEnabled, Me.FTPRetryEnabled)
            ini.ScriviChiave(chShowAllVar, Me.ShowAllVar)
            ini.ScriviChiave(chIsDataRecorder, mIsDataRecorder)

            ini.ScriviChiave(Config.chIsModbusTCP, Config.IsModbusTCP)

            ' Direction is from Config into the project, the reverse of ReadFromIni.
            With Me.mParametriTcp
                .Address = Config.ParametriTcp.Address
                .Port = Config.ParametriTcp.Port
                .Timeout = Config.ParametriTcp.Timeout

                .WriteToIni(ini, "TCPSlave")

            End With

            ini.Sezione = sez

        End Sub

    End Class

    ''' <summary>
    ''' One serial port of the target, numbered from 0, with its line settings, its task and its
    ''' Modbus polling settings. It reads and writes its own SerialN section and generates the
    ''' Straton code for a Modbus RTU slave on the port.
    ''' </summary>
    Public Class SerialTWS
        ' ***** MEMBERS *****
        Dim mParent As TWS
        Dim mNumber As Int32
        ''' <summary>
        ''' A new port starts as RS232, while ReadFromIni defaults a missing Mode to RS485.
        ''' </summary>
        Dim mMode As ModeSerialTWS = ModeSerialTWS.RS232
        Dim mBaudRate As Int32 = 38400
        Dim mParity As ParitySerialTWS = ParitySerialTWS.None
        Dim mLength As LengthSerialTWS = LengthSerialTWS.DataBit_8
        Dim mStopBit As StopBitSerialTWS = StopBitSerialTWS.StopBit_1

        Dim mTask As SerialTask = SerialTask.Libera

        Dim mFirstSlave As Int32

        Dim mLastSlave As Int32

        Dim mDelay As Int32 = 10
        Dim mRequestTimeout As Int32 = 10
        Dim mRequestNtry As Int32
        Dim mSlaveAddress As Integer = 1


        Const chMode As String = "Mode"
        Const chBaudrate As String = "Baudrate"
        Const chParity As String = "Parity"
        Const chLength As String = "Length"
        Const chStopBit As String = "StopBit"

        Const chTask As String = "Task"

        Const chFirstSlave As String = "FirstSlave"
        Const chLastSlave As String = "LastSlave"

        Const chDelay As String = "Delay"
        Const chRequestTimeout As String = "RequestTimeout"
        Const chRequestNtry As String = "RequestNtry"
        Const chSlaveAddress As String = "SlaveAddress"

        Const DefaultBaudRate As Int32 = 38400

        Public Property Number As Integer
            Get
                Return mNumber
            End Get
            Set(value As Integer)
                mNumber = value
            End Set
        End Property

        ''' <summary>
        ''' On the TWS4 family, only ports 0 to 2 exist; every port exists on other targets. MbConf
        ''' uses this together with AvailableSerials.
        ''' </summary>
        Public ReadOnly Property Exist As Boolean
            Get
                If Me.mParent.IsTWS4_Family Then Return Me.mNumber <= 2
                Return True
            End Get
        End Property

        Public ReadOnly Property Parent As TWS
            Get
                Return Me.mParent
            End Get
        End Property


        Public Property RequestTimeout As Int32
            Get
                Return mRequestTimeout
            End Get
            Set(value As Int32)
                mRequestTimeout = value

            End Set
        End Property

        Public Property RequestNtry As Int32
            Get
                Return mRequestNtry
            End Get
            Set(value As Int32)
                mRequestNtry = value
            End Set
        End Property


        Public Property Delay As Int32
            Get
                Return mDelay
            End Get
            Set(value As Int32)
                mDelay = value
            End Set
        End Property


        Public Property FirstSlave As Int32
            Get
                Return mFirstSlave
            End Get
            Set(value As Int32)
                mFirstSlave = value
            End Set
        End Property


        Public Property LastSlave As Int32
            Get
                Return mLastSlave
            End Get
            Set(value As Int32)
                mLastSlave = value
            End Set
        End Property


        Public Property Task As SerialTask
            Get
                Return mTask
            End Get
            Set(value As SerialTask)
                mTask = value
            End Set
        End Property

        Public Property StopBit As StopBitSerialTWS
            Get
                Return mStopBit
            End Get
            Set(value As StopBitSerialTWS)
                mStopBit = value
            End Set
        End Property


        Public Property Length As LengthSerialTWS
            Get
                Return mLength
            End Get
            Set(value As LengthSerialTWS)
                mLength = value
            End Set
        End Property

        ''' <summary>
        ''' Any value outside the three parities is also written as N.
        ''' </summary>
        Public ReadOnly Property ParityToString As String
            Get
                Select Case mParity
                    Case ParitySerialTWS.Even
                        Return "E"
                    Case ParitySerialTWS.Odd
                        Return "O"
                    Case ParitySerialTWS.None
                        Return "N"
                    Case Else
                        Return "N"
                End Select
            End Get
        End Property

        Public Property Parity As ParitySerialTWS
            Get
                Return mParity
            End Get
            Set(value As ParitySerialTWS)
                mParity = value
            End Set
        End Property


        Public Property Mode As ModeSerialTWS
            Get
                Return mMode
            End Get
            Set(value As ModeSerialTWS)
                mMode = value
            End Set
        End Property

        Property BaudRate As Int32
            Get
                Return mBaudRate
            End Get
            Set(value As Int32)
                mBaudRate = value
            End Set
        End Property

        ' PROPRIETÀ: SlaveAddress
        Public Property SlaveAddress As Integer
            Get
                Return mSlaveAddress
            End Get
            Set(value As Integer)
                mSlaveAddress = value
            End Set
        End Property

        ''' <summary>
        ''' Example: port 2 on a non-MiniRTU target gives com4_params.
        ''' </summary>
        ReadOnly Property StratonAddress As String
            Get
                Return "com" & StratonNumber() & "_params"
            End Get
        End Property

        ''' <summary>
        ''' Maps the port index to the com number Straton uses. On MiniRTU and Z_TWS11, 0, 1 and 2
        ''' give 2, 4 and 16, and anything else gives 2. On every other target, 0, 1, 2 and 3 give
        ''' 1, 2, 4 and 16, and anything else gives 1.
        ''' </summary>
        ReadOnly Property StratonNumber As Int32
            Get
                If mParent.IsMiniRTU Then
                    Select Case mNumber
                        Case 0
                            Return 2
                        Case 1
                            Return 4
                        Case 2
                            Return 16
                        Case Else
                            Return 2
                    End Select
                End If
                Select Case mNumber
                    Case 0, 1
                        Return mNumber + 1
                    Case 2
                        Return 4
                    Case 3
                        Return 16
                    Case Else
                        Return 1

                End Select
            End Get
        End Property

        ' ***** COSTRUCTORS *****

        Friend Sub New(t As TWS, num As Int32)
            mParent = t
            mNumber = num
        End Sub

        ''' <summary>
        ''' Reads the port's settings from the section named Serial plus numPorta, and puts back the
        ''' caller's section at the end. Each line setting has its own Try, so a value that fails
        ''' conversion falls back to its default without affecting the others.
        ''' </summary>
        Public Sub ReadFromIni(ini As INI, numPorta As Int32)
            Dim sez As String
            If ini Is Nothing Then Return

            ' SALVA LA SEZIONE
            sez = ini.Sezione

            ini.Sezione = sezSerial & numPorta


            Try
                mMode = ini.LeggiChiave(chMode, ModeSerialTWS.RS485)
            Catch ex As Exception
                mMode = ModeSerialTWS.RS485
            End Try

            Try
                mBaudRate = ini.LeggiChiave(chBaudrate, DefaultBaudRate)
            Catch ex As Exception
                mBaudRate = DefaultBaudRate
            End Try

            Try
                mParity = ini.LeggiChiave(chParity, ParitySerialTWS.None)
            Catch ex As Exception
                mParity = ParitySerialTWS.None
            End Try

            Try
                mLength = ini.LeggiChiave(chLength, LengthSerialTWS.DataBit_8)
            Catch ex As Exception
                mLength = LengthSerialTWS.DataBit_8
            End Try

            Try
                mStopBit = ini.LeggiChiave(chStopBit, StopBitSerialTWS.StopBit_1)
            Catch ex As Exception
                mStopBit = StopBitSerialTWS.StopBit_1
            End Try

            ' With no stored task, the Modbus master port is set to master on RS485, overriding
            ' the mode just read; every other port is left free. That port is 1, or 0 on MiniRTU.
            ' Example: MiniRTU port 0 with no Task key becomes master on RS485.
            Try
                Dim nt1 As Int32 = ini.LeggiChiave(chTask, -1)
                If nt1 = -1 Then
                    Dim n As Int32 = 1
                    If mParent.IsMiniRTU Then n = 0

                    If numPorta = n Then
                        mTask = SerialTask.MasterModbus
                        mMode = ModeSerialTWS.RS485
                    Else
                        mTask = SerialTask.Libera
                    End If
                Else
                    mTask = nt1
                End If
            Catch ex As Exception
                mTask = SerialTask.Libera
            End Try

            ' These keys are read without a Try, so a value that fails conversion here reaches the
            ' caller.
            mFirstSlave = ini.LeggiChiave(chFirstSlave, 1)
            mLastSlave = ini.LeggiChiave(chLastSlave, 254)


            mDelay = ini.LeggiChiave(chDelay, 10)

            ' The default timeout comes from Config's parameter table, indexed by EnumVarTWS2.
            mRequestTimeout = ini.LeggiChiave(chRequestTimeout, Config.Costante.TWS.Parametro(EnumVarTWS2.RequestTimeout).Default)
            mRequestNtry = ini.LeggiChiave(chRequestNtry, 0)
            mSlaveAddress = ini.LeggiChiave(chSlaveAddress, 1)

            ini.Sezione = sez
        End Sub

        ''' <summary>
        ''' Takes the full section name, where ReadFromIni takes only the port number; callers pass
        ''' Serial followed by the index, so both meet on the same section.
        ''' </summary>
        Public Sub WriteToIni(ini As INI, sezione As String)
            If ini Is Nothing Then Return

            ' SALVA LA SEZIONE
            Dim sez As String = ini.Sezione

            ini.Sezione = sezione

            ini.ScriviChiave(chMode, mMode)
            ini.ScriviChiave(chBaudrate, mBaudRate)
            ini.ScriviChiave(chParity, mParity)
            ini.ScriviChiave(chLength, mLength)
            ini.ScriviChiave(chStopBit, mStopBit)

            ini.ScriviChiave(chTask, mTask)
            ini.ScriviChiave(chFirstSlave, mFirstSlave)
            ini.ScriviChiave(chLastSlave, mLastSlave)


            ini.ScriviChiave(chDelay, mDelay)
            ini.ScriviChiave(chRequestTimeout, mRequestTimeout)
            ini.ScriviChiave(chRequestNtry, mRequestNtry)
            ini.ScriviChiave(chSlaveAddress, mSlaveAddress)

            ini.Sezione = sez

        End Sub

        ''' <summary>
        ''' Appends three global variable declarations to the Straton document and three Structured
        ''' Text lines to code. Together they enable the slave, call the Modbus RTU slave block with
        ''' the port string and slave address, and copy its Q output.
        ''' </summary>
        Public Sub StratonAddModbusSlave(doc As Xml.XmlDocument, nodeVargroupGlobal As System.Xml.XmlNode, ByRef code As String)


            Dim el As System.Xml.XmlElement = Me.getStratonElement(doc, "MySlave_com" & StratonNumber, "MBSlaveRTU")
            nodeVargroupGlobal.AppendChild(el)
            el = Me.getStratonElement(doc, "MySlaveQ_com" & StratonNumber, ZNET.Variabili.TipiDatoVar.BOOL.ToString)
            nodeVargroupGlobal.AppendChild(el)
            el = Me.getStratonElement(doc, "bSlaveEnable" & StratonNumber, ZNET.Variabili.TipiDatoVar.BOOL.ToString())
            nodeVargroupGlobal.AppendChild(el)

            code += "bSlaveEnable" & StratonNumber() & " := TRUE;" & vbCrLf
            ' Example: port 0 on a non-MiniRTU target at 19200 baud, even parity, 8 data bits, 1
            ' stop bit and slave 5 gives MySlave_com1(bSlaveEnable1, 'com1,19200,E,8,1', 5).
            ' Length and StopBit appear as their enum numbers, which equal the real counts.
            code += "MySlave_com" & StratonNumber() & "(bSlaveEnable" & StratonNumber() & ", 'com" & StratonNumber() & "," & mBaudRate & "," & Me.ParityToString & "," & Me.Length & "," & Me.StopBit & "', " & mSlaveAddress.ToString() & ");" & vbCrLf
            code += "MySlaveQ_com" & StratonNumber() & " := MySlave_com" & StratonNumber() & ".Q;" & vbCrLf & vbCrLf
            Return
        End Sub

        ''' <summary>
        ''' Builds a var element with name and type attributes and one varinfo child of type desc
        ''' whose data is _ZNET_.
        ''' </summary>
        Private Function getStratonElement(doc As Xml.XmlDocument, name As String, type As String) As System.Xml.XmlElement
            Dim el As System.Xml.XmlElement, att As System.Xml.XmlAttribute, el2 As System.Xml.XmlElement

            el = doc.CreateElement("var")

            ' Name:
            att = doc.CreateAttribute("name")
            att.Value = name
            el.Attributes.Append(att)

            ' Type: MBMasterRTU
            att = doc.CreateAttribute("type")
            att.Value = type
            el.Attributes.Append(att)


            el2 = doc.CreateElement("varinfo")
            'Descriptions:
            att = doc.CreateAttribute("type")
            att.Value = "desc"
            el2.Attributes.Append(att)

            att = doc.CreateAttribute("data")
            att.Value = "_ZNET_"
            el2.Attributes.Append(att)

            el.AppendChild(el2)

            Return el
        End Function
    End Class
    ''' <summary>
    ''' Saved as its number under ConnFtpProtocol; Leggi casts the number back, so the order of
    ''' these members must not change.
    ''' </summary>
    Public Enum FtpProtocol
        Ftp
        Sftp
    End Enum
    ''' <summary>
    ''' Values equal the real number of data bits, so they can be written straight into the port
    ''' string.
    ''' </summary>
    Public Enum LengthSerialTWS
        DataBit_7 = 7
        DataBit_8 = 8
    End Enum

    ''' <summary>
    ''' Saved as these numbers in each SerialN section.
    ''' </summary>
    Public Enum ModeSerialTWS
        RS485 = 0
        RS232 = 1
        USB = 2
    End Enum

    ''' <summary>
    ''' Indexes Config's TWS parameter table; SerialTWS.ReadFromIni reads the RequestTimeout default
    ''' through it.
    ''' </summary>
    Public Enum EnumVarTWS2

        RequestTimeout
        RequestNtry
        Delay

    End Enum

    ''' <summary>
    ''' Saved as these numbers; ParityToString turns them into the letters N, E and O.
    ''' </summary>
    Public Enum ParitySerialTWS
        None = 0
        Even = 1
        Odd = 2
    End Enum

    ''' <summary>
    ''' The value hasMbus returns.
    ''' </summary>
    Public Enum MbusModeType As Integer
        No = 0
        YES = 1
        YESBYSWITCH = 2

    End Enum

    ''' <summary>
    ''' RTU module built into the PA mini (102) and micro (103) TWS4 models. No catalogue entry
    ''' ships for them, so AggiungiModulo answers with TipoModuloNonGestito.
    ''' </summary>
    Public Enum ModuleType
        RTU1_102 = -211
        RTU1_103 = -212
    End Enum

    ''' <summary>
    ''' OK is a completed read. Cancel means the user declined or the file is too old. Exception
    ''' means an unexpected error was logged. Errors means a newer file was refused or a user module
    ''' could not be created.
    ''' </summary>
    Public Enum ReadResults
        OK
        Cancel
        Exception
        Errors
    End Enum

    ''' <summary>
    ''' Libera, the first member, is a new port's default; MasterModbus is the default that
    ''' ReadFromIni chooses for the master port when no Task key exists.
    ''' </summary>
    Public Enum SerialTask
        Libera
        MasterModbus
        SlaveModbus
    End Enum


    ''' <summary>
    ''' Values equal the real number of stop bits, as with LengthSerialTWS.
    ''' </summary>
    Public Enum StopBitSerialTWS
        StopBit_1 = 1
        StopBit_2 = 2
    End Enum


    ''' <summary>
    ''' Values are saved as numbers under the Target key and checked with Enum.IsDefined on load, so
    ''' existing numbers must not be changed or reused.
    ''' </summary>
    Public Enum TargetType
        Z_TWS4 = 6
        Z_TWS5 = 7
        Z_PASS2S = 8
        S6001 = 9
        Z_MINIRTU = 10
        Z_TWS11 = 11
        Z_PASS2S_1 = 13
        Z_TWS4_2 = 14
        Z_PASS2S_2 = 15
        R_PASS_S = 16
        Z_TWS4_RT = 17
        Z_PASS2S_RT = 18
        ' Targets the new-project wizard and the TWS4 pages offer; TWS_NONE is a project without
        ' a target (I/O modules only).
        TWS_NONE = 0
        Cnt_4C_RTU = 19
        Cnt_TCP_RTU = 20
        Cnt_TWS3_RTU = 21
        TWS4_Mach4K_RTU = 22
        PA_Mini_102 = 23
        PA_Micro_103 = 24
        TWS_T411viewCDS = 25
        TWS_T411viewCDS_EC = 26
        TWS_T411viewCDS_EP = 27
        TWS_TMLIB = 28
        TWS_TMV2 = 29
        ' Targets of the older version with the tunnel (IsTWS0x).
        Z_TWS03 = 2
        Z_TWS_64 = 5
        ' Targets of the older version that carry their own RTU modules (IsRTU).
        Z_RTU_LIGHT = 3
        Z_RTU_FULL = 4
    End Enum


End Class
