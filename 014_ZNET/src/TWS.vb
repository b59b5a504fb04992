#Region " Imports "

Imports System.IO
Imports Landador.Configurazione

#End Region ' Imports 

Partial Public Class TWS

#Region " Costanti "

    Private Const BLOCCO_MAX As Integer = 60 'Dimensione massima dei blocchi di comandi da inviare al TWS nel procedimento di download 

#Region " Gestione file ini "
    ' non potendo creare due metodi "LeggiDaIni" e "ScriviAIni", poichè hanno la stessa segnatura, ma 
    ' opearano su ini diversi, li implemento come
    ' tipo ini.Metodo e non come Mtipo.ConIniMetodo

    ' ini.Sezione
    Private Const sezTWS As String = "TWS"
    Private Const sezVariabili As String = "Variabili"
    Private Const sezAllarmi As String = "Allarmi"
    Private Const sezAllarmiAna As String = "AllarmiAna"
    Private Const sezVarLog As String = "VarLog"
    Private Const sezAllarmiStd As String = "AllarmiStd"
    Private Const sezAllarmiAnaStd As String = "AllarmiAnaStd"
    Private Const sezSerial As String = "Serial"
    Private Const sezRTU1 As String = "RTU1"
    Private Const sezRTU2 As String = "RTU2"
    Private Const sezMaster As String = "Master"

    ' ini.Chiave
    Private Const chNomeApp As String = "NomeApp"
    Private Const chIndirizzoTCP As String = "IndirizzoTCP"
    Private Const chPortHTTP As String = "PortHTTP"
    Private Const chPortFTP As String = "PortFTP"
    Private Const chNumero As String = "Numero"
    Private Const chTimeoutTCP As String = "TimeoutTCP"

    Private Const chHardware As String = "Hardware"
    Private Const chTypeCPU As String = "TypeCPU"
    Private Const chTypeRTU As String = "TypeRTU"
    Private Const chTarget As String = "Target"
    Private Const chIsCodesys As String = "IsCodesys"
    Private Const chSlaveAddressTCP As String = "SlaveAddressTCP"

    Private Const chNumeroModuli As String = "NumeroModuli"
    Private Const chModulo As String = "Modulo"
    Private Const chVar As String = "Var"
    Private Const chUtente As String = "Utente"
    Private Const chPassword As String = "password"
    Private Const chEnabled As String = "Enabled"
    Private Const chTrigger As String = "Trigger"
    Private Const chNumCampioni As String = "NumCampioni"
    Private Const chPeriodoCamp As String = "PeriodoCamp"
    Private Const chCSV As String = "CSV"
#End Region ' Gestione file ini 

#End Region ' Costanti 

#Region " Variabili "

    Private mLog As Landador.McLog.Log
    Private mDR As New ZNET.DataRec.DataRecorder
    Private mTipoProgetto As Config.TipiProgetto = Config.TipiProgetto.NONE

    Private mTarget As TWS.TargetType = TWS.TargetType.Z_TWS03
    Private mIsCodesys As Integer = -1
    Private mIsTargetDratefen As Boolean = True

    ' parametri di inizializzazione del master 
    Private mIICFreq As Integer = 10
    Private mProfilerFlags As Integer

    Private mVarTWS() As Integer
    Private mIndirizzoTCP As String
    Private mPortHTTP As Integer
    Private mPortFTP As Integer
    Private mPortIsaGraf As Integer
    Private mTimeoutTCP As Integer
    Private mSicurezza As Security
    Private mScanRate As Integer

    Private mOccupazione As ArrayList = New ArrayList
    ''' <summary>
    ''' VB runs these field initializers before the constructor body, so OpzioniTWS, OptionsPPP and
    ''' CmdSMS get this TWS while mVarTWS, mSerials entries and mSicurezza are still unset. They
    ''' must not use those members during their own construction.
    ''' </summary>
    Private mOpzioni As OpzioniTWS = New OpzioniTWS(Me)
    Private mPPP As OptionsPPP = New OptionsPPP(Me)
    Private mComandiSMS As CmdSMS = New CmdSMS(Me)

    ' database
    Private mFileProgetto As String = String.Empty
    Private mCartellaProgetto As String = String.Empty
    Private mFileProgettoDR As String = String.Empty
    Private mSerials() As SerialTWS = New SerialTWS(3) {}

    ' fill from config file
    Private mEnableModbusTCP1 As Boolean
    Private mEnableModbusTCP2 As Boolean
    Private mEnableModbusTCP3 As Boolean
    Private mModbusTCPPort1 As Integer
    Private mModbusTCPPort2 As Integer
    Private mModbusTCPPort3 As Integer
    Private mSlaveAddressTCP As Integer
    Private mSlaveAddress As Integer
    Private mTimeoutModbusTCP1 As Integer
    Private mTimeoutModbusTCP2 As Integer
    Private mTimeoutModbusTCP3 As Integer

    ' Database tables
    Private mNumFileAllarmiStd As Integer
    Private mContatori As ContatoreCollection = New ContatoreCollection
    Private mContascatti As ContascattiCollection = New ContascattiCollection
    Private mRotazionePompe As RotazionePompe = New RotazionePompe

    Private mModuli As ZNET.Moduli.Moduli = New ZNET.Moduli.Moduli(Me)
    Private mModuloRTU1 As ZNET.Moduli.Modulo
    Private mVariables As New ZNET.Variabili.Variables
    Private mAllarmiRTU As AllarmiRTU = New AllarmiRTU
    Private mGruppoVarLog(3) As VarLogGroup
    Private mIEC870 As IEC870 = New IEC870(Me)
#End Region ' Variabili 

#Region " Costruttore "

    Public Sub New(ByVal l As Landador.McLog.Log)
        mLog = l
        ' Config.Costante must exist before mVarTWS is sized, because the array length comes from
        ' the number of TWS parameters it defines.
        If Config.Costante Is Nothing Then Config.Init()
        ' VarTWS indexes this array directly by EnumVarTWS. An enum value at or beyond the
        ' parameter count throws IndexOutOfRangeException.
        ReDim mVarTWS(Config.Costante.TWS.Parametro.Length - 1)
        ' There are four serial ports, indexes 0 to 3, matching the array declared with upper
        ' bound 3. Each port receives its own index.
        For a As Integer = 0 To 3
            mSerials(a) = New SerialTWS(Me, a)
        Next
        ' There are four logging groups, indexes 0 to 3. StampaVarLog accepts only these indexes.
        For a As Integer = 0 To 3
            mGruppoVarLog(a) = New VarLogGroup()
        Next
        mSicurezza = New Security(Me)
    End Sub

#End Region ' Costruttore 

#Region " Properties "

    Public ReadOnly Property IEC870 As IEC870
        Get
            Return mIEC870
        End Get
    End Property

#Region " Oggetti per il data recorder "

    Public ReadOnly Property DR() As ZNET.DataRec.DataRecorder
        Get
            Return mDR
        End Get
    End Property

    Public ReadOnly Property AllarmiRTU() As AllarmiRTU
        Get
            Return mAllarmiRTU
        End Get
    End Property

    Public ReadOnly Property Variables() As ZNET.Variabili.Variables
        Get
            Return mVariables
        End Get
    End Property

    Public Property ModuloRTU1() As ZNET.Moduli.Modulo
        Get
            Return mModuloRTU1
        End Get
        Set(ByVal AValue As ZNET.Moduli.Modulo)
            ' The module gets its back-reference and registers its variable names before it is
            ' stored. Assigning Nothing just clears the slot and touches nothing else.
            If (AValue IsNot Nothing) Then
                AValue.TWS = Me
                AValue.AddVariableNames()
            End If
            mModuloRTU1 = AValue
        End Set
    End Property


#End Region ' Oggetti per il data recorder 

    Public ReadOnly Property Moduli() As ZNET.Moduli.Moduli
        Get
            Return mModuli
        End Get
    End Property

    Public ReadOnly Property Contatori() As ContatoreCollection
        Get
            Return mContatori
        End Get
    End Property

    Public ReadOnly Property Contascatti() As ContascattiCollection
        Get
            Return mContascatti
        End Get
    End Property

    Public ReadOnly Property RotazionePompe() As RotazionePompe
        Get
            Return mRotazionePompe
        End Get
    End Property

    Public ReadOnly Property TipoProgetto() As Config.TipiProgetto
        Get
            Return mTipoProgetto
        End Get
    End Property

    Public Property NumFileAllarmiStd() As Integer
        Get
            Return mNumFileAllarmiStd
        End Get
        Set(ByVal value As Integer)
            mNumFileAllarmiStd = value
        End Set
    End Property


    ''' <summary>
    ''' Ritorna l'identificativo del baudrate seriale del tws 
    ''' </summary>
    Public ReadOnly Property BaudrateID() As Integer
        Get
            ' The baud rate ID is taken from the serial port with index 1, the second of the four
            ' ports.
            Return Config.BaudrateToID(Serials(1).BaudRate)
        End Get
    End Property

    ''' <summary>
    ''' Ritorna o assegna il target del TWS 
    ''' </summary>
    Public Property Target() As TWS.TargetType
        Get
            Return mTarget
        End Get
        Set(ByVal Value As TWS.TargetType)
            mTarget = Value
        End Set
    End Property

    Public Property IsCodesys() As Boolean
        Get
            ' mIsCodesys starts at -1, and the getter treats both -1 and 0 as False. After any
            ' assignment the value is only 0 or 1, and -1 cannot be set again through this
            ' property.
            Return mIsCodesys = 1
        End Get
        Set(ByVal AValue As Boolean)
            If AValue Then
                mIsCodesys = 1
            Else
                mIsCodesys = 0
            End If
        End Set
    End Property



    Public ReadOnly Property IsBridge() As Boolean
        Get
            Return mTarget = TWS.TargetType.Z_BRIDGE
        End Get
    End Property

    Public ReadOnly Property IsLWS() As Boolean
        Get
            Return mTarget = TWS.TargetType.Z_LWS
        End Get
    End Property


    Public Property SlaveAddressTCP() As Integer
        Get
            Return mSlaveAddressTCP
        End Get
        Set(ByVal value As Integer)
            mSlaveAddressTCP = value
        End Set
    End Property

    Public ReadOnly Property Serials() As TWS.SerialTWS()
        Get
            Return mSerials
        End Get
    End Property

    ''' <summary>
    ''' Nome completo del file DB del progetto corrente (impostando questa
    ''' proprietà vengono impostati opportunamente anche la cartella del progetto
    ''' e il file DR associato)
    ''' </summary>
    Public Property FileProgetto() As String
        Get
            Return mFileProgetto
        End Get
        Private Set(ByVal value As String)
            mFileProgetto = value
            ' An empty or Nothing project file clears the folder and the DR file together, so the
            ' three values never point to different projects.
            If String.IsNullOrEmpty(value) Then
                mCartellaProgetto = String.Empty
                mFileProgettoDR = String.Empty
            Else
                ' The folder keeps a trailing separator so paths such as CartellaProgetto &
                ' "Export\..." can be built by plain concatenation. For example,
                ' "D:\Impianti\ZNET844.db3" gives the folder "D:\Impianti\" and the DR file
                ' "D:\Impianti\ZNET844" with the DR extension.
                mCartellaProgetto = IO.Path.GetDirectoryName(mFileProgetto) & IO.Path.DirectorySeparatorChar
                mFileProgettoDR = IO.Path.ChangeExtension(mFileProgetto, Res.CommonRes.ZNET_EXT_DR)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nome della cartella contenente i file associati al progetto corrente
    ''' La cartella e' determinata partendo dal nome completo del file DB
    ''' </summary>
    Public ReadOnly Property CartellaProgetto() As String
        Get
            Return mCartellaProgetto
        End Get
    End Property

    ''' <summary>
    ''' Nome completo del file DR ( ZNET844.DR) presente nella stessa cartella del progetto e associato
    ''' a questo TWS 
    ''' </summary>
    Public ReadOnly Property FileProgettoDR() As String
        Get
            Return mFileProgettoDR
        End Get
    End Property


    Public ReadOnly Property PLC_CONFIGURATION_File() As String
        Get
            ' Without a project file there is no folder, so an empty string is returned rather
            ' than a relative "Export\..." path.
            If String.IsNullOrEmpty(mFileProgetto) Then
                Return String.Empty
            Else
                Return CartellaProgetto & "Export\PLC CONFIGURATION.EXP"
            End If
        End Get
    End Property

    Public ReadOnly Property ZNET_IO_VARIABLES_File() As String
        Get
            If String.IsNullOrEmpty(mFileProgetto) Then
                Return String.Empty
            Else
                Return CartellaProgetto & "Export\ZNET_IO_VARIABLES.EXP"
            End If
        End Get
    End Property

    Public ReadOnly Property Opzioni() As OpzioniTWS
        Get
            Return mOpzioni
        End Get
    End Property

    Public ReadOnly Property ComandiSMS() As CmdSMS
        Get
            Return mComandiSMS
        End Get
    End Property

    Public ReadOnly Property GruppoVarLog() As VarLogGroup()
        Get
            Return mGruppoVarLog
        End Get
    End Property

#End Region ' Properties 


#Region " Allarmi "

    'Stampa Allarmi nel database
    Public Allarmi(7, 15) As Allarme
    Public AllarmiAna(7, 15) As AllarmeAna
    Public AllarmiStd As New ArrayList
    Public AllarmiAnaStd As New ArrayList


    ''' <summary>
    ''' This counts the same alarms that StampaAllarmiDigitali lists, so for a valid group it equals
    ''' that list's Count.
    ''' </summary>
    Public ReadOnly Property AllarmiAbilitati(ByVal gruppo As Integer) As Integer
        Get
            If (gruppo < 0 OrElse gruppo > 7) Then
                Return 0
            End If

            Dim tot As Integer = 0
            For allarme As Integer = 0 To 15
                If (Me.Allarmi(gruppo, allarme).EnabledValue <> 0) Then
                    tot += 1
                End If

            Next

            Return tot
        End Get
    End Property

    Public ReadOnly Property AllarmiAnaAbilitati(ByVal gruppo As Integer) As Integer
        Get
            If (gruppo < 0 OrElse gruppo > 7) Then
                Return 0
            End If

            Dim tot As Integer = 0
            For allarme As Integer = 0 To 15
                If (AllarmiAna(gruppo, allarme).EnabledValue <> 0) Then
                    tot += 1
                End If

            Next

            Return tot
        End Get
    End Property

#End Region ' Allarmi 

#Region " Moduli "

    ''' <summary>
    ''' This returns the lowest module address from 1 upward that no module uses. For example, with
    ''' addresses 1, 2 and 4 taken it returns 3. The loop always ends because there are finitely
    ''' many modules, but it rescans every module for each candidate address.
    ''' </summary>
    Private ReadOnly Property primoIndirizzoLibero() As Integer
        Get
            Dim address As Integer = 1
            Do While True
                Dim ok As Boolean = True
                For Each mod_ As ZNET.Moduli.Modulo In Me.Moduli
                    If (mod_.Indirizzo = address) Then
                        ok = False
                        Exit For
                    End If
                Next

                If (ok) Then Return address
                address += 1
            Loop
        End Get
    End Property

#End Region ' Moduli 

#Region " Miscellaneous "

    Public Property IndirizzoTCP() As String
        Get
            Return mIndirizzoTCP
        End Get
        Set(ByVal value As String)
            mIndirizzoTCP = value
            ' The address is stored first and then copied into the PPP address, unless PPP marks
            ' its address as free. In that case PPP keeps its own value.
            If Not Me.PPP.IndirizzoLibero Then
                Me.PPP.Indirizzo = mIndirizzoTCP
            End If

        End Set
    End Property

    Public Property ScanRate() As Integer
        Get
            Return mScanRate
        End Get
        Set(ByVal value As Integer)
            mScanRate = value
        End Set
    End Property

    Public Property TimeoutTCP() As Integer
        Get
            Return mTimeoutTCP
        End Get
        Set(ByVal value As Integer)
            mTimeoutTCP = value
        End Set
    End Property

#End Region ' Miscellaneous 

#Region " Protocollo Modbus "

    ''' <summary>
    ''' Ritorna il numero di moduli del progetto
    ''' </summary>
    Public ReadOnly Property NumeroModuli() As Integer
        Get
            ' This counts only the modules in Moduli. The RTU and master modules held in their own
            ' properties are not included.
            Return Me.Moduli.Count
        End Get
    End Property

    Public ReadOnly Property drv() As String
        Get
            Dim str As String = String.Empty
            Dim pos As Integer = 0
            'ci vanno sempre ?
            If (Me.Target = TWS.TargetType.Z_RTU_FULL OrElse Me.Target = TWS.TargetType.Z_RTU_LIGHT) Then
                str &= Me.ModuloRTU1.drv(pos)
                If (Me.Target = TWS.TargetType.Z_RTU_FULL) Then
                    str &= Me.ModuloRTU2.drv(pos)
                End If
            End If

            ' The same pos variable is passed to every module in sequence, RTU modules included,
            ' so the order of this loop follows the order of the Moduli collection.
            For Each mod_ As ZNET.Moduli.Modulo In Me.Moduli
                str &= mod_.drv(pos)
            Next