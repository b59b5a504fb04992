' Drives a device's embedded web server through HTTP GET requests to its "/goform/..." pages and
' turns the plain-text replies into results or exceptions. Most operations come in two forms. The
' synchronous form builds the query URL from UrlBase, fetches it through getHttpStream and
' convertStreamToString, and checks the reply for known marker texts. The Begin form stores the
' operation and its arguments in fields and calls Start; the overridden DoWork then dispatches on
' the stored operation, and OnCompleted chooses which event to raise. Background results are kept
' in fields exposed by the ...Result properties, while status and control results travel in
' CommandCompleted. mReq, mRes and mReading are shared by the fetch, the read and Abort, and each
' request replaces them.
Imports System.ComponentModel
Imports System.Net
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Xml
Imports System.Text.RegularExpressions
Imports Res
Imports Landador
Imports Landador.Background
Imports Landador.Extensions
Imports ZNET.TestiNs
Imports C1.C1Zip

Public Class Http
    Inherits Landador.Background.AsyncOperation

    ''' <summary>
    ''' Reply markers. Every check looks for them with InStr and CompareMethod.Text, so a marker
    ''' matches case-insensitively anywhere in the page, and InStr returns 0 when it is absent.
    ''' </summary>
    Private Const HTTP_SUCCESS As String = "FTP Server started successfully"
    Private Const HTTP_ACTIVE As String = "TWS unavailable now (FTP session active), try later"
    Private Const HTTP_ACCESS_ERROR As String = "Access Error"
    Private Const HTTP_USERNAME_ERROR As String = "Wrong Username"
    Private Const HTTP_PASSWORD_ERROR As String = "Wrong Password"
    Private Const HTTP_IP_ADDRESS As String = "IP address ="
    Private Const HTTP_SETIP_ERROR As String = "Address NOT updated"
    Private Const HTTP_SETIP_OK As String = "Address updated"
    Private Const HTTP_SET_CLOCK_OK As String = "CLOCK UPDATED SUCCESSFULLY"
    Private Const HTTP_SET_CLOCK_ERR1 As String = "CLOCK NOT UPDATED: invalide password"

    ''' <summary>
    ''' The status readers return these constants themselves, not the raw reply, so callers can
    ''' compare a result against the same text.
    ''' </summary>
    Private Const HTTP_TWS_NORMAL As String = "TWS status is NORMAL"
    Private Const HTTP_TWS_DISK_NOT_FORMATTED As String = "TWS status is DISK_NOT_FORMATTED"
    Private Const HTTP_TWS_ACQUISITION_STOPPED As String = "TWS status is ACQUISITION_STOPPED"
    Private Const HTTP_TWS_FTP_SESSION As String = "TWS status is FTP_SESSION"
    Private Const HTTP_TWS5_OPERATING As String = "TWS status is OPERATING"
    Private Const HTTP_TWS5_CONFIGURATION As String = "TWS status is CONFIGURATION"

    Private Const HTTP_PLC_INIT As String = "PLC status is INIT"
    Private Const HTTP_PLC_RUN As String = "PLC status is RUN"
    Private Const HTTP_PLC_STOPPED As String = "PLC status is STOP"

    ''' <summary>
    ''' Control replies: Start and Stop accept either their change marker or the "unchanged" one,
    ''' while Restart and Reset accept only their own.
    ''' </summary>
    Private Const HTTP_TWS_RESTART As String = "TWS restarted"
    Private Const HTTP_TWS_RESET As String = "TWS will restart within 10 seconds"
    Private Const HTTP_TWS_STOP As String = "TWS status changed to ACQUISITION_STOPPED"
    Private Const HTTP_TWS_START As String = "TWS status changed to NORMAL"
    Private Const HTTP_TWS_UNCHANGED As String = "TWS status unchanged"

    Private Const HTTP_PLC_RESTART As String = "PLC status changed to RUN, application reloaded"
    Private Const HTTP_PLC_STOP As String = "PLC status changed to STOP"
    Private Const HTTP_PLC_START As String = "PLC status changed to RUN"
    Private Const HTTP_PLC_UNCHANGED As String = "PLC status unchanged"

    ''' <summary>
    ''' mReq is the request in flight, used by Abort. mRes is its response, closed by
    ''' convertStreamToString. mReading turns true once the body is being read, after which Abort no
    ''' longer cancels the request.
    ''' </summary>
    Private mReq As HttpWebRequest
    Private mRes As HttpWebResponse
    Private mReading As Boolean

    Private mUser As String = String.Empty
    Private mPassword As String = String.Empty
    Private mAddress As String
    ''' <summary>
    ''' With port 80, AddressPort leaves the port out of the URL.
    ''' </summary>
    Private mPort As Integer = 80
    ''' <summary>
    ''' Request timeout in milliseconds, given to HttpWebRequest.Timeout on each request.
    ''' </summary>
    Private mTimeout As Integer = 10000
    ''' <summary>
    ''' Stays Http unless a constructor, the Protocol property or the TWS setter changes it.
    ''' </summary>
    Private mProtocol As HttpProtocol = HttpProtocol.Http
    Private mTWS As TWS
    ''' <summary>
    ''' Filled only by GetFile, which runs synchronously.
    ''' </summary>
    Private mGetFileResult As String = String.Empty

    Public Event CommandCompleted As CommandCompletedEventHandler
    Public Event OperationCompleted As OperationCompletedEventHandler

    ''' <summary>
    ''' The aliases share values with the short names, for example StartTWS = Start = 0, so either
    ''' spelling selects the same branch in TWScontrol.
    ''' </summary>
    Public Enum ComandiTWS
        Start
        [Stop]
        Restart
        Reset
        StartTWS = Start
        StopTWS = [Stop]
        RestartTWS = Restart
        ResetTWS = Reset
    End Enum

    ''' <summary>
    ''' As in ComandiTWS, each alias has the same value as its short name.
    ''' </summary>
    Public Enum ComandiPLC
        Start
        [Stop]
        Restart
        StartPLC = Start
        StopPLC = [Stop]
        RestartPLC = Restart
    End Enum

    ''' <summary>Scheme of the gateway's web server (TWS.ConnHttpProtocol).</summary>
    Public Enum HttpProtocol
        Http
        Https
    End Enum

    ''' <summary>
    ''' ReadStatoTWS and the other aliases equal their English counterparts, so DoWork and
    ''' OnCompleted treat both spellings as one case.
    ''' </summary>
    Public Enum Operazione
        ReadTWSstatus
        ReadPLCstatus
        TWScontrol
        PLCcontrol
        GetIP
        SetIP
        GetClock
        SetClock
        ReadVariable
        WriteVariable
        DownloadAppVer
        ReadStatoTWS = ReadTWSstatus
        ReadStatoPLC = ReadPLCstatus
        ControlTWS = TWScontrol
        ControlPLC = PLCcontrol
    End Enum

    ''' <summary>
    ''' Written by each Begin method before Start and read by DoWork and OnCompleted. A new Begin
    ''' call overwrites it.
    ''' </summary>
    Private mOperazione As Operazione

    ''' <summary>
    ''' Result text of the status, control and DownloadAppVer operations, delivered through
    ''' CommandCompleted.
    ''' </summary>
    Private mCommandResult As String

    Private mComandoTWS As ComandiTWS
    Private mComandoPLC As ComandiPLC

    ''' <summary>
    ''' Results stay here after a background run, until the next run of the same operation replaces
    ''' them.
    ''' </summary>
    Private mGetIPResult() As String
    Private mGetClockResult As System.DateTime
    Private mReadVariableResult() As VariabileLetta
    Private mWriteVariableResult() As String

    ''' <summary>
    ''' Arguments captured by the Begin methods for DoWork to pass on.
    ''' </summary>
    Private mSetIPstr As String
    Private mSetClock As System.DateTime
    Private mVariabili() As String
    Private mValori() As String

    ''' <summary>
    ''' Fixed absolute URL, so DownloadAppVer ignores the address, port and protocol of the
    ''' instance.
    ''' </summary>
    Private Const APP_VER_URL As String = "http://www.vendor.example/Software/ZNET3/znet3_appver.xml"

    ''' <summary>
    ''' One entry per requested variable, in the order of the names passed to ReadVariable.
    ''' </summary>
    Public Structure VariabileLetta
        Public Codice As Integer
        Public Info As String
        Public Valore As String

        ''' <summary>Code 0: Valore holds the value; otherwise Info holds the error.</summary>
        Public ReadOnly Property IsOK() As Boolean
            Get
                Return Codice = 0
            End Get
        End Property
    End Structure

    Public ReadOnly Property GetIPResult() As String()
        Get
            Return mGetIPResult
        End Get
    End Property

    Public ReadOnly Property GetClockResult() As System.DateTime
        Get
            Return mGetClockResult
        End Get
    End Property

    Public ReadOnly Property ReadVariableResult() As VariabileLetta()
        Get
            Return mReadVariableResult
        End Get
    End Property

    Public ReadOnly Property WriteVariableResult() As String()
        Get
            Return mWriteVariableResult
        End Get
    End Property

    ''' <summary>
    ''' This constructor leaves Target unset, so OnCommand and OnOperation raise their events
    ''' directly on the calling thread. The protocol stays Http and the timeout stays 10000 ms.
    ''' </summary>
    Public Sub New(ByVal address As String, ByVal port As Integer, ByVal user As String, ByVal password As String)
        MyBase.New()
        mAddress = address
        mPort = port
        mUser = user
        mPassword = password
    End Sub

    ''' <summary>
    ''' Sets only the synchronizing target. Address is Nothing until the Address property is set.
    ''' </summary>
    Public Sub New(ByVal target As ISynchronizeInvoke)
        MyBase.New(target)
    End Sub

    ''' <summary>
    ''' Events are marshalled through target with BeginInvoke. Protocol and timeout keep their
    ''' defaults.
    ''' </summary>
    Public Sub New(ByVal target As ISynchronizeInvoke, _
            ByVal address As String, ByVal port As Integer, ByVal user As String, ByVal password As String)
        MyBase.New(target)
        mAddress = address
        mPort = port
        mUser = user
        mPassword = password
    End Sub

    ''' <summary>
    ''' Client of the gateway at address:port over the given scheme, with the credentials and the
    ''' request timeout (ms) of the project connection.
    ''' </summary>
    Public Sub New(ByVal address As String, ByVal protocol As HttpProtocol, ByVal port As Integer, ByVal user As String, ByVal password As String, ByVal timeout As Integer)
        ' Chains to the four-argument constructor first, so the fields set here override the
        ' defaults it leaves.
        Me.New(address, port, user, password)
        mProtocol = protocol
        mTimeout = timeout
    End Sub

    Public Sub New(ByVal target As ISynchronizeInvoke, ByVal address As String, ByVal protocol As HttpProtocol, ByVal port As Integer, ByVal user As String, ByVal password As String, ByVal timeout As Integer)
        Me.New(target, address, port, user, password)
        mProtocol = protocol
        mTimeout = timeout
    End Sub

    ''' <summary>
    ''' Runs the operation chosen by the last Begin call. OperationCompleted is raised from here,
    ''' after the result field is stored, so a failing operation never raises it. Any exception is
    ''' rethrown only when no cancel was requested, so a request aborted by Cancel ends silently.
    ''' </summary>
    Protected Overrides Sub DoWork()

        Try
            Select Case mOperazione
                Case Operazione.ReadTWSstatus
                    mCommandResult = readTWSstatus()
                Case Operazione.TWScontrol
                    TWScontrol(mComandoTWS)
                    ' After a reset the status is not read back. The result is a localized message
                    ' built with the PLC name.
                    If mComandoTWS = ComandiTWS.Reset Then
                        mCommandResult = TestiLoc.frmMain.ResetTWS.FormatWith(CommonRes.PLCName)
                    Else
                        ' For Start, Stop and Restart, the reported result is the status read
                        ' after the command, not the command reply.
                        mCommandResult = readTWSstatus()
                    End If

                Case Operazione.ReadPLCstatus
                    mCommandResult = readPLCstatus()
                Case Operazione.PLCcontrol
                    ' PLCcontrol throws on an unexpected reply, so readPLCstatus runs only after
                    ' an accepted command.
                    PLCcontrol(mComandoPLC)
                    mCommandResult = readPLCstatus()

                Case Operazione.GetIP
                    ' GetIP, SetIP, GetClock and SetClock signal through OperationCompleted, not
                    ' CommandCompleted.
                    mGetIPResult = GetIP()
                    OnOperation(Http.Operazione.GetIP)
                Case Operazione.SetIP
                    SetIP(mSetIPstr)
                    OnOperation(Http.Operazione.SetIP)
                Case Operazione.GetClock
                    mGetClockResult = GetClock()
                    OnOperation(Http.Operazione.GetClock)
                Case Operazione.SetClock
                    SetClock(mSetClock)
                    OnOperation(Http.Operazione.SetClock)

                Case Operazione.ReadVariable
                    mReadVariableResult = ReadVariable(mVariabili)
                    OnOperation(Http.Operazione.ReadVariable)
                Case Operazione.WriteVariable
                    mWriteVariableResult = WriteVariable(mVariabili, mValori)
                    OnOperation(Http.Operazione.WriteVariable)

                Case Operazione.DownloadAppVer
                    mCommandResult = DownloadAppVer()
            End Select

        Catch ex As Exception
            If Not CancelRequested Then Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Every Begin method sets mOperazione and its argument fields before Start, because DoWork
    ''' reads them.
    ''' </summary>
    Public Sub BeginReadTWSstatus()
        mOperazione = Operazione.ReadTWSstatus
        Start()
    End Sub

    ''' <summary>
    ''' Checks the markers in the listed order and returns the first one found. A reply holding none
    ''' of them raises RispostaErrata. Wrapping a transport error keeps only its message.
    ''' </summary>
    Public Function readTWSstatus() As String

        Dim str As String
        Dim cmd As String

        cmd = UrlBase + "/goform/readTWSstatus"

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        If (InStr(str, HTTP_TWS_NORMAL, CompareMethod.Text) > 0) Then
            Return HTTP_TWS_NORMAL
        ElseIf (InStr(str, HTTP_TWS_DISK_NOT_FORMATTED, CompareMethod.Text) > 0) Then
            Return HTTP_TWS_DISK_NOT_FORMATTED
        ElseIf (InStr(str, HTTP_TWS_ACQUISITION_STOPPED, CompareMethod.Text) > 0) Then
            Return HTTP_TWS_ACQUISITION_STOPPED
        ElseIf (InStr(str, HTTP_TWS_FTP_SESSION, CompareMethod.Text) > 0) Then
            Return HTTP_TWS_FTP_SESSION
        ElseIf (InStr(str, HTTP_TWS5_OPERATING, CompareMethod.Text) > 0) Then
            Return HTTP_TWS5_OPERATING
        ElseIf (InStr(str, HTTP_TWS5_CONFIGURATION, CompareMethod.Text) > 0) Then
            Return HTTP_TWS5_CONFIGURATION
        Else
            Throw New Exception(TestiLoc.Http.RispostaErrata)
        End If

    End Function

    Public Sub BeginTWScontrol(ByVal comando As ComandiTWS)
        mOperazione = Operazione.TWScontrol
        mComandoTWS = comando
        Start()
    End Sub

    Public Sub TWScontrol(ByVal comando As ComandiTWS)

        Dim str As String
        Dim cmd As String

        ' The stat value is the upper-case command word, e.g. Restart gives
        ' ".../goform/TWScontrol?stat=RESTART".
        cmd = UrlBase + "/goform/TWScontrol?stat="


        Select Case comando
            Case ComandiTWS.Start
                cmd += "START"
            Case ComandiTWS.Stop
                cmd += "STOP"
            Case ComandiTWS.Restart
                cmd += "RESTART"
            Case ComandiTWS.Reset
                cmd += "RESET"
        End Select

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        Select Case comando
            Case ComandiTWS.Start
                ' The And evaluates both InStr calls. It fails only when both markers are missing,
                ' so "TWS status unchanged" also counts as success for Start.
                If (InStr(str, HTTP_TWS_START, CompareMethod.Text) = 0) And (InStr(str, HTTP_TWS_UNCHANGED, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
            Case ComandiTWS.Stop
                If (InStr(str, HTTP_TWS_STOP, CompareMethod.Text) = 0) And (InStr(str, HTTP_TWS_UNCHANGED, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
            Case ComandiTWS.Restart
                ' Restart and Reset have no "unchanged" alternative.
                If (InStr(str, HTTP_TWS_RESTART, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
            Case ComandiTWS.Reset
                If (InStr(str, HTTP_TWS_RESET, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
        End Select

    End Sub

    Public Sub BeginPLCcontrol(ByVal comando As ComandiPLC)
        mOperazione = Operazione.PLCcontrol
        mComandoPLC = comando
        Start()
    End Sub

    Public Sub PLCcontrol(ByVal comando As ComandiPLC)

        Dim str As String
        Dim cmd As String

        ' Same scheme as TWScontrol, but with only three commands and the PLC markers.
        cmd = UrlBase + "/goform/PLCcontrol?stat="

        Select Case comando
            Case ComandiPLC.Start
                cmd += "START"
            Case ComandiPLC.Stop
                cmd += "STOP"
            Case ComandiPLC.Restart
                cmd += "RESTART"
        End Select

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        Select Case comando
            Case ComandiPLC.Start
                If (InStr(str, HTTP_PLC_START, CompareMethod.Text) = 0) And (InStr(str, HTTP_PLC_UNCHANGED, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
            Case ComandiPLC.Stop
                If (InStr(str, HTTP_PLC_STOP, CompareMethod.Text) = 0) And (InStr(str, HTTP_PLC_UNCHANGED, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
            Case ComandiPLC.Restart
                If (InStr(str, HTTP_PLC_RESTART, CompareMethod.Text) = 0) Then
                    Throw New Exception(TestiLoc.Http.RispostaErrata)
                End If
        End Select

    End Sub

    Public Sub BeginReadPLCstatus()
        mOperazione = Operazione.ReadPLCstatus
        Start()
    End Sub

    ''' <summary>
    ''' Returns HTTP_PLC_INIT, HTTP_PLC_RUN or HTTP_PLC_STOPPED, checked in that order. Any other
    ''' reply throws RispostaErrata.
    ''' </summary>
    Public Function readPLCstatus() As String

        Dim str As String
        Dim cmd As String

        cmd = UrlBase + "/goform/readPLCstatus"

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        If (InStr(str, HTTP_PLC_INIT, CompareMethod.Text) > 0) Then
            Return HTTP_PLC_INIT
        ElseIf (InStr(str, HTTP_PLC_RUN, CompareMethod.Text) > 0) Then
            Return HTTP_PLC_RUN
        ElseIf (InStr(str, HTTP_PLC_STOPPED, CompareMethod.Text) > 0) Then
            Return HTTP_PLC_STOPPED
        Else
            Throw New Exception(TestiLoc.Http.RispostaErrata)
        End If
    End Function

    Public Sub BeginGetIP()
        mOperazione = Operazione.GetIP
        Start()
    End Sub

    ''' <summary>
    ''' Returns either the reply's non-empty lines or the five IPv4 addresses found in it. Any
    ''' failure is reported as ErrSconosciuto.
    ''' </summary>
    Public Function GetIP() As String()

        Dim str As String
        Dim cmd As String
        Dim ips() As String
        Dim i As Integer

        cmd = UrlBase + "/goform/getIP"
        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        ' Requires the "IP address =" marker. A Z-TWS4 (frmCambioIndirizzo4) takes its "name = value"
        ' lines as they are, in the order of its ValoriGetIP; the others exactly five dotted quads, each
        ' part 0 to 255, in the order they appear, and any other count gives ErrSconosciuto.
        If InStr(str, HTTP_IP_ADDRESS, CompareMethod.Text) > 0 Then
            ' The split uses both CR and LF as separators and drops empty entries, so a reply with
            ' CRLF line ends gives one element per text line, the marker line included.
            If mTWS IsNot Nothing AndAlso mTWS.IsLinux Then Return str.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim pattern As String = "((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])"
            Dim r As New Regex(pattern, RegexOptions.IgnoreCase)
            Dim matches As MatchCollection = r.Matches(str)
            ' With six matches, or four, the whole call fails; extra addresses are not trimmed
            ' off.
            If matches.Count = 5 Then
                ReDim ips(4)
                For i = 0 To 4
                    ips(i) = matches(i).Value
                Next
                Return ips
            Else
                Throw New Exception(TestiLoc.Http.ErrSconosciuto)
            End If
        Else
            Throw New Exception(TestiLoc.Http.ErrSconosciuto)
        End If

    End Function

    Public Sub BeginSetIP(ByVal str As String)
        mOperazione = Operazione.SetIP
        mSetIPstr = str
        Start()
    End Sub

    ''' <summary>
    ''' str is appended to the URL as given, so the caller must supply the complete query text. The
    ''' error marker is tested before the success marker.
    ''' </summary>
    Public Sub SetIP(ByVal str As String)

        Dim ret As String
        Dim cmd As String

        cmd = UrlBase + "/goform/setIP?" + str

        Try
            ret = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        If InStr(ret, HTTP_SETIP_ERROR, CompareMethod.Text) > 0 Then
            Throw New Exception(TestiLoc.Http.ErrSetIP)
        ElseIf InStr(ret, HTTP_SETIP_OK, CompareMethod.Text) > 0 Then
            ''ok
        Else
            Throw New Exception(TestiLoc.Http.ErrSconosciuto)
        End If

    End Sub

    Public Sub BeginGetClock()
        mOperazione = Operazione.GetClock
        Start()
    End Sub

    ''' <summary>
    ''' Fails with FTPAttivo while the device reports an active FTP session, and with RispostaErrata
    ''' if the reply cannot be cut into a date.
    ''' </summary>
    Public Function GetClock() As System.DateTime

        Dim str As String
        Dim strs() As String
        Dim cmd As String

        cmd = UrlBase + "/goform/getclock"

        Try
            str = convertStreamToString(getHttpStream(cmd))

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        If InStr(str, HTTP_ACTIVE, CompareMethod.Text) > 0 Then
            Throw New Exception(TestiLoc.Common.FTPAttivo)
        End If

        Try
            ' Drops the first 16 and the last 20 characters (Length - 36 characters are kept from
            ' index 16), then splits the rest on single spaces. A reply shorter than 36 characters
            ' makes Substring throw, which is reported as RispostaErrata.
            strs = str.Substring(16, str.Length - 19 - 17).Split(" "c)
            ' Tokens 1 to 4 are reordered as "token1 token2, token4 token3". For a remainder
            ' shaped "weekday month day time year" this gives "month day, year time", which CDate
            ' parses with the current culture.
            Return CDate(strs(1) + " " + strs(2) + ", " + strs(4) + " " + strs(3))
        Catch ex As Exception
            Throw New Exception(TestiLoc.Http.RispostaErrata)
        End Try

    End Function

    Public Sub BeginSetClock(ByVal data As System.DateTime)
        mOperazione = Operazione.SetClock
        mSetClock = data
        Start()
    End Sub

    ''' <summary>
    ''' The fields are sent unpadded, e.g. 09:05:03 on the 7th gives
    ''' "sec=3&amp;min=5&amp;hour=9&amp;mday=7". Month is 1 to 12 and year has four digits.
    ''' </summary>
    Public Sub SetClock(ByVal data As System.DateTime)

        Dim ret As String
        Dim cmd As String

        cmd = UrlBase + "/goform/setclock?"
        cmd = cmd & "sec=" & data.Second
        cmd = cmd & "&min=" & data.Minute
        cmd = cmd & "&hour=" & data.Hour
        cmd = cmd & "&mday=" & data.Day
        cmd = cmd & "&mon=" & data.Month
        cmd = cmd & "&year=" & data.Year
        cmd = cmd + "&Submit=Set+clock"

        Try
            ret = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        If InStr(ret, HTTP_SET_CLOCK_OK, CompareMethod.Text) > 0 Then
            ''ok
        ElseIf InStr(ret, HTTP_SET_CLOCK_ERR1, CompareMethod.Text) > 0 Then
            ' The password error is reported with the device's own text. Any other reply gives
            ' ErrDataOra.
            Throw New Exception(HTTP_SET_CLOCK_ERR1)
        Else
            Throw New Exception(TestiLoc.Http.ErrDataOra)
        End If

    End Sub

    Public Sub BeginReadVariable(ByVal Variabili() As String)
        mOperazione = Operazione.ReadVariable
        mVariabili = Variabili
        Start()
    End Sub

    ''' <summary>
    ''' Sends "novars=n&amp;var1=...&amp;varn=..." and parses one "#" entry per requested name from
    ''' the reply. Parsing errors of any kind are reported as ErrRiposta.
    ''' </summary>
    Public Function ReadVariable(ByVal Variabili() As String) As VariabileLetta()

        Dim ind As Integer
        Dim i As Integer
        Dim cmd As String
        Dim str As String
        Dim ind2 As Integer

        cmd = UrlBase + "/goform/readVariable?"
        ' With an empty array, novars=0 is sent, no entry is parsed, and risultato has zero
        ' length.
        cmd = cmd & "novars=" & Variabili.Length
        For i = 0 To Variabili.Length - 1
            cmd = cmd & "&var" & (i + 1) & "=" & Variabili(i)
        Next

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        ' The first search starts at index 2 (ind + 1), so a "#" in the first two characters of
        ' the reply is never taken as an entry.
        ind = 1
        Dim risultato(Variabili.Length - 1) As VariabileLetta

        Try
            For i = 0 To Variabili.Length - 1
                With risultato(i)
                    ' Each pass resumes after the previous "#". From there, the first tab marks
                    ' the one-character result code, and the text starts two characters after the
                    ' tab and runs to the next LF.
                    ind = str.IndexOf("#"c, ind + 1)
                    ind2 = str.IndexOf(Chr(9), ind)
                    ' Only one digit is read. For an entry "#x<TAB>0<TAB>42<LF>", Codice is 0 and
                    ' Valore is "42"; with code 1, the same slice goes to Info.
                    .Codice = Integer.Parse(str(ind2 + 1).ToString)
                    If risultato(i).Codice = 0 Then
                        risultato(i).Info = ""
                        risultato(i).Valore = str.Substring(ind2 + 3, str.IndexOf(Chr(10), ind2 + 3) - (ind2 + 3))
                    Else
                        risultato(i).Valore = ""
                        risultato(i).Info = str.Substring(ind2 + 3, str.IndexOf(Chr(10), ind2 + 3) - (ind2 + 3))
                    End If
                End With
            Next
        Catch ex As Exception
            Throw New Exception(TestiLoc.Http.ErrRiposta + ": <<readVariable>>.")
        End Try

        Return risultato

    End Function

    Public Sub BeginWriteVariable(ByVal Variabili() As String, ByVal Valori() As String)
        mOperazione = Operazione.WriteVariable
        mVariabili = Variabili
        mValori = Valori
        Start()
    End Sub

    ''' <summary>
    ''' Returns one string per variable, empty when that write succeeded and holding the device's
    ''' message otherwise.
    ''' </summary>
    Public Function WriteVariable(ByVal Variabili() As String, ByVal Valori() As String) As String()
        Dim i, ind As Integer
        Dim cmd As String
        Dim str As String
        Dim ind2 As Integer

        ' Mismatched arrays fail before any request is sent.
        If Variabili.Length <> Valori.Length Then
            Throw New Exception(TestiLoc.Http.ErrWriteVariable)
        End If

        cmd = UrlBase + "/goform/writeVariable?"
        cmd = cmd & "novars=" & Variabili.Length

        ' All var names come first, then all values, so for two pairs the query is
        ' "novars=2&var1=a&var2=b&value1=x&value2=y".
        For i = 0 To Variabili.Length - 1
            cmd = cmd & "&var" & (i + 1) & "=" & Variabili(i)
        Next
        For i = 0 To Variabili.Length - 1
            cmd = cmd & "&value" & (i + 1) & "=" & Valori(i)
        Next

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        ind = 1
        Dim risultato(Variabili.Length - 1) As String

        Try

            For i = 0 To Variabili.Length - 1
                ' Same entry layout as ReadVariable. Here the code digit is only compared with "0"
                ' and not parsed.
                ind = str.IndexOf("#"c, ind + 1)
                ind2 = str.IndexOf(Chr(9), ind)
                If str(ind2 + 1) = "0"c Then 'Se non ci sono errori.
                    risultato(i) = ""
                Else
                    risultato(i) = str.Substring(ind2 + 3, str.IndexOf(Chr(10), ind2 + 3) - (ind2 + 3))
                End If
            Next
        Catch ex As Exception
            Throw New Exception(TestiLoc.Http.ErrRiposta + ": <<writeVariable>>.")
        End Try

        Return risultato

    End Function

    Public Sub BeginDownloadAppVer()
        mOperazione = Operazione.DownloadAppVer
        Start()
    End Sub

    ''' <summary>
    ''' Returns the body of the fixed APP_VER_URL unparsed. It is sent with the instance's
    ''' credentials and timeout like every other request.
    ''' </summary>
    Public Function DownloadAppVer() As String
        Dim str As String
        Dim cmd As String

        cmd = APP_VER_URL

        Try
            str = convertStreamToString(getHttpStream(cmd))
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        Return str

    End Function

    ''' <summary>
    ''' GetIP, GetClock, ReadVariable and WriteVariable already raised OperationCompleted in DoWork.
    ''' SetIP and SetClock raised it too, and they also get the base completion. The status, control
    ''' and download operations deliver mCommandResult through CommandCompleted.
    ''' </summary>
    Protected Overrides Sub OnCompleted()

        Select Case mOperazione
            Case Operazione.GetIP, Operazione.GetClock, Operazione.ReadVariable, Operazione.WriteVariable
                ' Non lanciano commandcompleted

            Case Operazione.ReadTWSstatus, Operazione.ReadPLCstatus, _
                    Operazione.TWScontrol, Operazione.PLCcontrol, _
                    Operazione.DownloadAppVer
                OnCommand(mCommandResult)

            Case Operazione.SetIP, Operazione.SetClock
                MyBase.OnCompleted()

        End Select

    End Sub

    ''' <summary>
    ''' Without a target the event is raised synchronously on the current thread. With one, the
    ''' event's delegate is queued on the target through BeginInvoke, and the arguments are passed
    ''' as (sender, e).
    ''' </summary>
    Protected Sub OnCommand(ByVal result As String)

        Dim e As New CommandCompletedEventArgs(result)

        If Target Is Nothing Then
            RaiseEvent CommandCompleted(Me, e)

        Else
            Dim args(1) As Object
            args(0) = Me
            args(1) = e

            Target.BeginInvoke(CommandCompletedEvent, args)
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as OnCommand, carrying the finished operation instead of a result text.
    ''' </summary>
    Protected Sub OnOperation(ByVal op As Operazione)
        Dim e As New OperationCompletedEventArgs(op)

        If Target Is Nothing Then
            RaiseEvent OperationCompleted(Me, e)

        Else
            Dim args(1) As Object
            args(0) = Me
            args(1) = e

            Target.BeginInvoke(OperationCompletedEvent, args)
        End If

    End Sub

    ''' <summary>
    ''' Marks the cancel in the base class before aborting, so when getHttpStream sees
    ''' RequestCanceled, DoWork finds CancelRequested set and drops the exception.
    ''' </summary>
    Public Overrides Sub Cancel()
        MyBase.Cancel()
        Abort()
    End Sub

    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return mPort
        End Get
        Set(ByVal Value As Integer)
            mPort = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
        End Set
    End Property

    Public Property User() As String
        Get
            Return mUser
        End Get
        Set(ByVal Value As String)
            mUser = Value
        End Set
    End Property

    Public Property Timeout() As Integer
        Get
            Return mTimeout
        End Get
        Set(ByVal Value As Integer)
            mTimeout = Value
        End Set
    End Property

    Public Property Protocol() As HttpProtocol
        Get
            Return mProtocol
        End Get
        Set(ByVal Value As HttpProtocol)
            mProtocol = Value
        End Set
    End Property

    ''' <summary>
    ''' Project the client works for; setting it takes the project's web scheme.
    ''' </summary>
    Public Property TWS() As TWS
        Get
            Return mTWS
        End Get
        Set(ByVal Value As TWS)
            mTWS = Value
            ' Setting a non-null TWS overwrites any protocol set earlier. Setting Protocol
            ' afterwards overrides it again, so the order of the two assignments decides the
            ' scheme.
            If mTWS IsNot Nothing Then mProtocol = mTWS.ConnHttpProtocol
        End Set
    End Property

    ''' <summary>Operation started by the last Begin call.</summary>
    Public ReadOnly Property Operation() As Operazione
        Get
            Return mOperazione
        End Get
    End Property

    ''' <summary>Command of the last TWS control.</summary>
    Public ReadOnly Property ComandoTWS() As ComandiTWS
        Get
            Return mComandoTWS
        End Get
    End Property

    ''' <summary>Body of the last file read by GetFile.</summary>
    Public ReadOnly Property GetFileResult() As String
        Get
            Return mGetFileResult
        End Get
    End Property

    ''' <summary>Scheme, address and port: "http://address" or "https://address:8443".</summary>
    Private ReadOnly Property UrlBase() As String
        Get
            If mProtocol = HttpProtocol.Https Then
                Return "https://" + AddressPort
            Else
                Return "http://" + AddressPort
            End If
        End Get
    End Property

    Private ReadOnly Property AddressPort() As String
        Get
            If mPort = 80 Then
                Return mAddress
            Else
                Return mAddress + ":" + mPort.ToString
            End If
        End Get
    End Property

    ''' <summary>
    ''' Aborts only before the body starts to be read. getHttpStream clears mReading and
    ''' convertStreamToString sets it, both under SyncLock Me.
    ''' </summary>
    Public Sub Abort()
        If Not mReading AndAlso mReq IsNot Nothing Then
            mReq.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Text of the gateway's digital I/O page: one value per line.
    ''' </summary>
    Public Function ReadDigIO() As String
        ' Synchronous, with no Begin counterpart. Errors surface as the exceptions thrown by
        ' getHttpStream.
        Return convertStreamToString(getHttpStream(UrlBase + "/goform/readDigIO"))
    End Function

    ''' <summary>
    ''' Text of the gateway's I/O status page: the register values separated by blanks or line breaks.
    ''' </summary>
    Public Function ReadIOstatus() As String
        Return convertStreamToString(getHttpStream(UrlBase + "/goform/readIOstatus"))
    End Function

    ''' <summary>
    ''' Opens (Start) or closes (Stop) the window in which a cyber-secured gateway lets its
    ''' configuration be read. Other commands are refused.
    ''' </summary>
    Public Sub ReadConf(ByVal comando As ComandiTWS)
        ' Restart and Reset are rejected with ArgumentException before any request is made.
        Dim cmd As String = UrlBase + "/goform/readConf?stat="
        Select Case comando
            Case ComandiTWS.Start
                cmd += "START"
            Case ComandiTWS.Stop
                cmd += "STOP"
            Case Else
                Throw New ArgumentException(comando.ToString)
        End Select
        ' The reply is read and discarded, so only transport or HTTP errors make this call fail.
        convertStreamToString(getHttpStream(cmd))
    End Sub

    ''' <summary>
    ''' Reads the file of the gateway's web root into GetFileResult. A missing file fails with the
    ''' server's "Not Found", wrong credentials with "Unauthorized".
    ''' </summary>
    Public Sub GetFile(ByVal nomeFile As String)
        ' nomeFile is appended to the URL as given, after a single "/".
        mGetFileResult = convertStreamToString(getHttpStream(UrlBase + "/" + nomeFile))
    End Sub

    ''' <summary>
    ''' Sends a local file to the gateway's web root under its own name (HTTP PUT with the
    ''' client's credentials).
    ''' </summary>
    Public Sub SendFile(ByVal percorso As String)
        ' Uses its own request object, not mReq, so Abort and Cancel do not reach this upload.
        Dim req As HttpWebRequest = CType(WebRequest.Create(UrlBase + "/" + Path.GetFileName(percorso)), HttpWebRequest)
        req.Method = "PUT"
        req.Timeout = mTimeout
        req.Credentials = New NetworkCredential(mUser, mPassword)
        ' The whole file is read into memory, and its length is set as ContentLength before the
        ' request stream is opened.
        Dim data As Byte() = File.ReadAllBytes(percorso)
        req.ContentLength = data.Length
        Try
            Using st As Stream = req.GetRequestStream()
                st.Write(data, 0, data.Length)
            End Using
            ' The response is fetched only to complete the exchange and is then disposed. An HTTP
            ' error status raises a WebException here.
            Using res As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
            End Using
        Catch ex As WebException
            ' Builds the same "Protocol Error: code - description" text as getHttpStream and
            ' disposes the error response.
            If ex.Status = WebExceptionStatus.ProtocolError Then
                Using r As HttpWebResponse = CType(ex.Response, HttpWebResponse)
                    Throw New Exception("Protocol Error: " & r.StatusCode & " - " & r.StatusDescription)
                End Using
            ElseIf ex.Status = WebExceptionStatus.Timeout Then
                Throw New Exception(TestiLoc.Http.Timeout)
            Else
                Throw New Exception(ex.Message + " - " + ex.Status.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates a GET request with the instance's credentials and timeout and returns the open
    ''' response stream. The caller must pass that stream to convertStreamToString, which closes
    ''' mRes. Every WebException is turned into a plain Exception whose message the callers pass on.
    ''' </summary>
    Private Function getHttpStream(ByVal url As String) As System.IO.Stream

        ' Resetting mReading re-enables Abort for this new request.
        mRes = Nothing
        SyncLock Me
            mReading = False
        End SyncLock

        mReq = CType(WebRequest.Create(url), HttpWebRequest)
        With mReq
            .Method = "GET"
            .Timeout = mTimeout

            Dim aCredential As New NetworkCredential(mUser, mPassword)
            .Credentials = aCredential
        End With

        Try
            mRes = CType(mReq.GetResponse(), HttpWebResponse)
            Return mRes.GetResponseStream()
        Catch ex As WebException
            ' The error response is read only for its status code and description and closed at
            ' once. A 401 reply, for example, becomes "Protocol Error: 401 - Unauthorized".
            If ex.Status = WebExceptionStatus.ProtocolError Then
                ' necessario per il controllo visualizzando il status code
                ' ma anche eventuali pagine di errori
                mRes = CType(ex.Response, HttpWebResponse)
                Dim msg As String = "Protocol Error: " & mRes.StatusCode & " - " & mRes.StatusDescription
                mRes.Close()
                Throw New Exception(msg)
            ElseIf ex.Status = WebExceptionStatus.Timeout Then
                Throw New Exception(TestiLoc.Http.Timeout)
            ElseIf ex.Status = WebExceptionStatus.RequestCanceled Then
                ' A canceled request tells the base class the cancel was honoured, then still
                ' throws so that the operation stops.
                AcknowledgeCancel()
                Throw New Exception(ex.Message + " - " + ex.Status.ToString)
            Else
                Throw New Exception(ex.Message + " - " + ex.Status.ToString)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads the whole body as text with StreamReader's default encoding. Once the body is read or
    ''' fails, it closes the shared mRes as well as the reader. A Nothing stream gives an empty
    ''' string.
    ''' </summary>
    Private Function convertStreamToString(ByVal stmSource As System.IO.Stream) As String

        Dim srStreamReader As StreamReader = Nothing

        If Not IsNothing(stmSource) Then
            Try
                srStreamReader = New StreamReader(stmSource)
                SyncLock Me
                    ' From here on, Abort leaves mReq alone, so a cancel cannot cut a read that
                    ' has started.
                    mReading = True
                End SyncLock

                Return srStreamReader.ReadToEnd()

            Catch ex As Exception
                Throw ex
            Finally
                mRes.Close()
                srStreamReader.Close()
            End Try
        Else
            Return String.Empty
        End If

    End Function

End Class
