' Extends TWS in three ways: it prunes and refreshes acquisition channels against the current
' module list, and it builds Codesys module descriptor lists from the project's modules. It also
' defines OpzioniTWS, which loads and saves project metadata and options. OpzioniTWS keeps those
' settings in several sections of an INI file, plus a Note.txt file in the project folder. The INI
' methods switch sections while working and put the caller's current section back when they
' finish, so callers can use them in the middle of their own INI work.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports ZNET.Int
Imports System.IO
Imports System.IO.Ports
Imports Landador.Utils
Imports Landador.Configurazione
Imports Microsoft.VisualBasic.ControlChars
Imports System.Globalization
Imports ZNET.Utils
Imports ZNET.Codesys
Imports System.Windows.Forms
Imports ZNET.DataRec


Partial Public Class TWS

    ''' <summary>
    ''' Works in two passes. The first pass removes non-formula channels whose module or variable
    ''' index no longer fits the module list. The second pass copies each remaining channel's slave
    ''' address from its module data. Formula channels are not touched by either pass.
    ''' </summary>
    Public Sub UpdateSlaveNumber()
        Dim ch As DataRecDS.ChannelsRow
        Dim i As Integer

        ' The loop runs backwards because RemoveAt shifts later rows down. Going from the end
        ' means the indices not yet visited stay valid.
        For i = DR.Tabelle.Channels.Count - 1 To 0 Step -1
            ch = DR.Tabelle.Channels(i)
            If Not ch.ISFormula Then
                ' With 3 modules, valid ModuleNumber values are 0 to 2. A channel with
                ' ModuleNumber 3 or -1 is dropped here.
                If Not (ch.ModuleNumber >= 0 AndAlso ch.ModuleNumber <= Me.Moduli.Count - 1) Then
                    DR.Tabelle.Channels.Rows.RemoveAt(i)
                ElseIf ch.VariableNumber > Me.Moduli(ch.ModuleNumber).Variables.Count - 1 Then
                    DR.Tabelle.Channels.Rows.RemoveAt(i)
                End If
            End If
        Next

        For Each ch In DR.Tabelle.Channels
            If Not ch.ISFormula Then
                ' A negative Bit marks a whole-variable channel, whose address comes from
                ' Variables. Otherwise VariableNumber indexes Bits, and the address comes from
                ' that bit's parent Variabile.
                If ch.Bit < 0 Then
                    ch.SlaveNumber = CShort(Me.Moduli(ch.ModuleNumber).Variables(ch.VariableNumber).IndirizzoModulo)
                Else
                    ch.SlaveNumber = CShort(Me.Moduli(ch.ModuleNumber).Bits(ch.VariableNumber).Variabile.IndirizzoModulo)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' True only for a ZNET project whose target is anything other than Z_BRIDGE. Every other
    ''' project type gives False.
    ''' </summary>
    Public ReadOnly Property IsPPP() As Boolean
        Get
            If TipoProgetto = Config.TipiProgetto.ZNET Then
                Return Not (Target = TargetType.Z_BRIDGE)
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The output list is cleared first, so it holds only this export. Modules for which Config
    ''' returns no descriptor are skipped and do not use a node id, so node ids stay contiguous from
    ''' 0. For example, modules A, B and C where B has no descriptor give A=0 and C=1.
    ''' </summary>
    Public Sub ExportConfiguration(ByVal modules As List(Of _MODULE))
        modules.Clear()
        Dim nodeId As Integer = 0
        Dim codesysModule As _MODULE
        Dim modulo As ZNET.Moduli.Modulo

        For Each modulo In mModuli
            codesysModule = Config.GetCodesysModule(modulo)
            If Not codesysModule Is Nothing Then
                ' The first descriptor parameter is overwritten with the module's own address as
                ' text.
                codesysModule.Parameters(0) = modulo.Indirizzo.ToString()
                codesysModule._NODE_ID = nodeId
                nodeId += 1
                modules.Add(codesysModule)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Node numbering starts at 4 here, not 0. The same idxIn, idxOut, nodeId and idxParam
    ''' variables are handed to every call in turn: first the RTU I2C lists, then each Modbus
    ''' module. Because of this, the order of the calls sets the order of the numbering.
    ''' </summary>
    Public Sub ExportConfiguration2(ByVal modules As List(Of _MODULE))
        modules.Clear()
        Dim nodeId As Integer
        Dim idxIn As Integer = 0
        Dim idxOut As Integer = 0
        nodeId = 4
        Dim codesysModule As _MODULE
        Dim listaI2C As List(Of _MODULE)
        Dim modulo As ZNET.Moduli.Modulo
        Dim idxParam As Integer = 0

        If IsRTU Then
            listaI2C = ModuloRTU1.CodesysModuleI2C(idxIn, idxOut, nodeId, idxParam)
            If listaI2C.Count > 0 Then
                For Each codesysModule In listaI2C
                    modules.Add(codesysModule)
                Next
            End If
            ' The second RTU module's I2C devices are added only for the Z_RTU_FULL target, and
            ' always after those of the first.
            If Target = TargetType.Z_RTU_FULL Then
                listaI2C = ModuloRTU2.CodesysModuleI2C(idxIn, idxOut, nodeId, idxParam)
                If listaI2C.Count > 0 Then
                    For Each codesysModule In listaI2C
                        modules.Add(codesysModule)
                    Next
                End If
            End If
        End If

        ' Modbus modules come after all I2C entries. A module returning Nothing adds no entry.
        For Each modulo In mModuli
            codesysModule = modulo.CodesysModuleModbus(idxIn, idxOut, nodeId, idxParam)
            If Not codesysModule Is Nothing Then
                modules.Add(codesysModule)
            End If
        Next
    End Sub

    Public Property IsTargetDratefen() As Boolean
        Get
            Return mIsTargetDratefen
        End Get
        Set(ByVal value As Boolean)
            mIsTargetDratefen = value
        End Set
    End Property

    ''' <summary>
    ''' Holds project metadata and window and communication options. The field initialisers give the
    ''' defaults used until ReadFromIni runs. If ReadFromIni gets Nothing, those defaults stay.
    ''' </summary>
    Public Class OpzioniTWS 'OPTIONS

        Private Const chIsSysLog As String = "IsSysLog"
        Private Const chSyslogAddress As String = "SyslogAddress"
        Private Const chZprogIsEthernet As String = "ZprogIsEthernet"
        Private Const chBloccoBaudrate As String = "BloccoBaudrate"
        Private Const chFTPRetryEnabled As String = "FTPRetryEnabled"
        Private Const chShowAllVar As String = "ShowAllVar"
        Private Const chMaxChannels As String = "MaxChannels"
        Private Const chS401_Avanzato As String = "S401_Avanzato"
        Private Const sezImpostazioniFinestra As String = "Impostazioni Finestra"

        ''' <summary>
        ''' The owning TWS supplies the project type, the project folder and the log used by the
        ''' members below.
        ''' </summary>
        Private mParent As TWS

        ''' <summary>
        ''' Has no public property. It is only read from and written back to the INI, with a default
        ''' of 16.
        ''' </summary>
        Private mMaxChannels As Integer
        Private mZprogIsEthernet As Boolean = True
        Private mBloccoBaudrate As Boolean = True
        Private mS401_Avanzato As Boolean = False
        Private mFTPRetryEnabled As Boolean = False

        Private mShowAllVar As Boolean = False

        Private mNomeProgetto, mAutoreProgetto As String
        Private mDataCreazione, mDataUltimaModifica As DateTime
        Private mNote As String
        Private mIsSyslog As Boolean
        Private mSyslogAddress As String

        Public Property IsSyslog() As Boolean
            Get
                Return mIsSyslog
            End Get
            Set(ByVal value As Boolean)
                mIsSyslog = value
            End Set
        End Property
        Public Property SyslogAddress() As String
            Get
                Return mSyslogAddress
            End Get
            Set(ByVal value As String)
                mSyslogAddress = value
            End Set
        End Property

        Public Property ShowAllVar() As Boolean
            Get
                Return mShowAllVar
            End Get
            Set(ByVal value As Boolean)
                mShowAllVar = value
            End Set
        End Property

        Public Property NomeProgetto() As String
            Get
                Return mNomeProgetto
            End Get
            Set(ByVal value As String)
                mNomeProgetto = value
            End Set
        End Property

        Public Property AutoreProgetto() As String
            Get
                Return mAutoreProgetto
            End Get
            Set(ByVal value As String)
                mAutoreProgetto = value
            End Set
        End Property

        Public Property DataCreazione() As Date
            Get
                Return mDataCreazione
            End Get
            Set(ByVal value As Date)
                mDataCreazione = value
            End Set
        End Property

        Public Property DataUltimaModifica() As Date
            Get
                Return mDataUltimaModifica
            End Get
            Set(ByVal value As Date)
                mDataUltimaModifica = value
            End Set
        End Property

        Public Property Note() As String
            Get
                Return mNote
            End Get
            Set(ByVal value As String)
                mNote = value
            End Set
        End Property


        'Se TWS è su PC vero devo poter impostare la connessione ZPROG ad ETHERNET percè
        'nella serie 480 le connessioni alla porta seriale sono SEMPRE MODBUS
        'cioè è stata rimossa la possibilità di impostare la porta seriale come ZPROG

        Public Property ZprogIsEthernet() As Boolean
            Get
                Return mZprogIsEthernet
            End Get
            Set(ByVal value As Boolean)
                mZprogIsEthernet = value
            End Set
        End Property

        ''' <summary>
        ''' Reads False for any project type other than ZNET, whatever was stored. WriteToIni saves
        ''' this getter value, so saving a non-ZNET project writes False.
        ''' </summary>
        Public Property BloccoBaudrate() As Boolean
            Get
                Return mBloccoBaudrate AndAlso mParent.TipoProgetto = Config.TipiProgetto.ZNET
            End Get
            Set(ByVal value As Boolean)
                mBloccoBaudrate = value
            End Set
        End Property

        Public Property FTPRetryEnabled() As Boolean
            Get
                ' Gated on ZNET projects in the same way as BloccoBaudrate, with the same effect
                ' on what gets saved.
                Return mFTPRetryEnabled AndAlso mParent.TipoProgetto = Config.TipiProgetto.ZNET
            End Get
            Set(ByVal value As Boolean)
                mFTPRetryEnabled = value
            End Set
        End Property
        Public Property S401_Avanzato() As Boolean
            Get
                Return mS401_Avanzato
            End Get
            Set(ByVal value As Boolean)
                mS401_Avanzato = value
            End Set
        End Property


        Friend Sub New(ByVal t As TWS)
            mParent = t
        End Sub

        ''' <summary>
        ''' Every key has a default, so missing keys never fail. Only the two date parses and the
        ''' note file read need exception handling.
        ''' </summary>
        Public Sub ReadFromIni(ByVal ini As INI)

            If (ini Is Nothing) Then Exit Sub
            Dim s As String = ini.Sezione
            Dim noteFile As String

            With Me
                ini.Sezione = "Generale"
                ' The default project name is the INI file name without its extension. For
                ' example, "Impianto.ini" gives "Impianto".
                .NomeProgetto = ini.LeggiChiave("NomeProgetto", System.IO.Path.GetFileNameWithoutExtension(ini.File))
                .AutoreProgetto = ini.LeggiChiave("AutoreProgetto", String.Empty)
                Try
                    ' The default is Now written in the current culture but parsed with invariant
                    ' info. If that parse or a stored value fails, the catch falls back to the
                    ' current time instead of raising an error.
                    .DataCreazione = Date.Parse(ini.LeggiChiave("DataCreazione", Microsoft.VisualBasic.DateAndTime.Now.ToString), System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As Exception
                    .DataCreazione = Microsoft.VisualBasic.DateAndTime.Now
                End Try
                Try
                    .DataUltimaModifica = Date.Parse(ini.LeggiChiave("DataUltimaModifica", Microsoft.VisualBasic.DateAndTime.Now.ToString), System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As Exception
                    .DataUltimaModifica = Microsoft.VisualBasic.DateAndTime.Now
                End Try

                ini.Sezione = sezTWS
                .mIsSyslog = ini.LeggiChiave(chIsSysLog, False)
                .mSyslogAddress = ini.LeggiChiave(chSyslogAddress, "0.0.0.0")
                .mMaxChannels = ini.LeggiChiave(chMaxChannels, 16)
                ' The path is built by plain concatenation, so CartellaProgetto must already end
                ' with a separator.
                noteFile = mParent.CartellaProgetto & "Note.txt"
                Try
                    ' A missing or unreadable note file leaves the note empty instead of stopping
                    ' the load.
                    .Note = Landador.Utils.FileUtils.ReadFromFile(noteFile)
                Catch ex As Exception
                    .Note = String.Empty
                End Try

                ini.Sezione = sezImpostazioniFinestra
                .ZprogIsEthernet = ini.LeggiChiave(chZprogIsEthernet, True)
                .BloccoBaudrate = ini.LeggiChiave(chBloccoBaudrate, True)
                .FTPRetryEnabled = ini.LeggiChiave(chFTPRetryEnabled, False)
                .S401_Avanzato = ini.LeggiChiave(chS401_Avanzato, False)
                .ShowAllVar = ini.LeggiChiave(chShowAllVar, False)
            End With

            ini.Sezione = s
        End Sub

        ''' <summary>
        ''' Mirrors ReadFromIni section by section and key by key, so a saved file reads back into
        ''' the same values.
        ''' </summary>
        Public Sub WriteToIni(ByVal ini As INI)

            If (ini Is Nothing) Then Exit Sub
            Dim s As String = ini.Sezione

            With ini
                .Sezione = "Generale"

                .ScriviChiave("NomeProgetto", NomeProgetto)
                .ScriviChiave("AutoreProgetto", AutoreProgetto)
                ' Invariant formatting matches the invariant parse in ReadFromIni, so dates
                ' round-trip whatever the machine culture is.
                .ScriviChiave("DataCreazione", DataCreazione.ToString(System.Globalization.DateTimeFormatInfo.InvariantInfo))
                ' Every save stamps the modification time. The in-memory value changes too, not
                ' just the file.
                DataUltimaModifica = Now
                .ScriviChiave("DataUltimaModifica", DataUltimaModifica.ToString(System.Globalization.DateTimeFormatInfo.InvariantInfo))

                .Sezione = sezTWS
                .ScriviChiave(chIsSysLog, mIsSyslog)
                .ScriviChiave(chSyslogAddress, mSyslogAddress)
                .ScriviChiave(chMaxChannels, mMaxChannels)
                ' A failure to write the note is only logged at Info level. The remaining INI keys
                ' are still written.
                Try
                    Landador.Utils.FileUtils.WriteToFile(Note, mParent.CartellaProgetto & "Note.txt")
                Catch ex As Exception
                    mParent.mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.Info)
                End Try

                .Sezione = sezImpostazioniFinestra
                .ScriviChiave(chZprogIsEthernet, ZprogIsEthernet)
                .ScriviChiave(chBloccoBaudrate, BloccoBaudrate)
                .ScriviChiave(chFTPRetryEnabled, FTPRetryEnabled)
                .ScriviChiave(chS401_Avanzato, S401_Avanzato)
                .ScriviChiave(chShowAllVar, ShowAllVar)

                ' Puts back the section that was current on entry.
                .Sezione = s
            End With
        End Sub

    End Class


End Class
