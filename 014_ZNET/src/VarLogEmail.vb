' Holds a set of log delivery settings as plain properties, saves them to and loads them from the
' VarLog section of an INI object, and builds a labelled list of most of them for printing. Email
' and FTP are exclusive: the setter that turns one on turns the other off, so the two flags are
' never both true. The field initializers repeat the second arguments passed to LeggiChiave in
' ReadFromIni, so a changed default has to be changed in both places. Both INI methods switch the
' INI object's current section and put the previous one back when they finish.
Imports System.Globalization
Imports Landador.Configurazione
Imports EVLETIX


Public Class VarLogEmail
    Private mIsEmail As Boolean
    Private mIsFTP As Boolean
    ''' <summary>
    ''' Parsed with invariant culture so the starting value is the same on any machine. It matches
    ''' the fallback string in ReadFromIni and the text WriteToIni produces for this value.
    ''' </summary>
    Private mOraInvio As DateTime = DateTime.Parse("01/01/2000 00:00:00", DateTimeFormatInfo.InvariantInfo)
    Private mPeriodo As Integer = 4
    Private mCentroServiziPPP As String = String.Empty
    Private mStringaModem As String = String.Empty
    Private mUtente As String = String.Empty
    Private mPassword As String = String.Empty
    Private mTimeoutPPP As Integer = 60
    Private mTimeoutEmail As Integer = 10
    Private mServerPosta As String = String.Empty
    Private mEmailFrom As String = String.Empty
    Private mEmailTo As String = String.Empty
    Private mOggetto As String = String.Empty
    Private mDebugON As Boolean = False
    Private mCancellaFile As Boolean = False

    ''' <summary>
    ''' Section and key names used by both INI methods. If one is renamed, values written under the
    ''' old name are no longer read back.
    ''' </summary>
    Private Const sezVarLog As String = "VarLog"
    Private Const chIsEmail As String = "IsEmail"
    Private Const chIsFTP As String = "IsFTP"
    Private Const chOraInvio As String = "OraInvio"
    Private Const chPeriodo As String = "Periodo"
    Private Const chCentroServiziPPP As String = "CentroServiziPPP"
    Private Const chStringaModem As String = "StringaModem"
    Private Const chUtente As String = "Utente"
    Private Const chPassword As String = "password"
    Private Const chTimeoutPPP As String = "TimeoutPPP"
    Private Const chTimeoutEmail As String = "TimeoutEmail"
    Private Const chServerPosta As String = "ServerPosta"
    Private Const chEmailFrom As String = "EmailFrom"
    Private Const chEmailTo As String = "EmailTo"
    Private Const chOggetto As String = "Oggetto"
    Private Const chDebugON As String = "DebugON"
    Private Const chCancellaFile As String = "CancellaFile"

    Public Property CancellaFile() As Boolean
        Get
            Return mCancellaFile
        End Get
        Set(ByVal value As Boolean)
            mCancellaFile = value
        End Set
    End Property

    Public Property DebugON() As Boolean
        Get
            Return mDebugON
        End Get
        Set(ByVal value As Boolean)
            mDebugON = value
        End Set
    End Property

    Public Property Periodo() As Integer
        Get
            Return mPeriodo
        End Get
        Set(ByVal value As Integer)
            mPeriodo = value
        End Set
    End Property

    Public Property StringaModem() As String
        Get
            Return mStringaModem
        End Get
        Set(ByVal value As String)
            mStringaModem = value
        End Set
    End Property

    Public Property Oggetto() As String
        Get
            Return mOggetto
        End Get
        Set(ByVal value As String)
            mOggetto = value
        End Set
    End Property

    Public Property EmailTo() As String
        Get
            Return mEmailTo
        End Get
        Set(ByVal value As String)
            mEmailTo = value
        End Set
    End Property

    Public Property EmailFrom() As String
        Get
            Return mEmailFrom
        End Get
        Set(ByVal value As String)
            mEmailFrom = value
        End Set
    End Property

    Public Property ServerPosta() As String
        Get
            Return mServerPosta
        End Get
        Set(ByVal value As String)
            mServerPosta = value
        End Set
    End Property

    Public Property TimeoutEmail() As Integer
        Get
            Return mTimeoutEmail
        End Get
        Set(ByVal value As Integer)
            mTimeoutEmail = value
        End Set
    End Property

    Public Property TimeoutPPP() As Integer
        Get
            Return mTimeoutPPP
        End Get
        Set(ByVal value As Integer)
            mTimeoutPPP = value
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

    Public Property Utente() As String
        Get
            Return mUtente
        End Get
        Set(ByVal value As String)
            mUtente = value
        End Set
    End Property

    Public Property CentroServiziPPP() As String
        Get
            Return mCentroServiziPPP
        End Get
        Set(ByVal value As String)
            mCentroServiziPPP = value
        End Set
    End Property

    Public Property OraInvio() As DateTime
        Get
            Return mOraInvio
        End Get
        Set(ByVal value As DateTime)
            mOraInvio = value
        End Set
    End Property

    Public Property IsEmail() As Boolean
        Get
            Return mIsEmail
        End Get
        Set(ByVal value As Boolean)
            mIsEmail = value
            ' Turning email on clears FTP, but turning it off leaves FTP unchanged. Both flags can
            ' therefore be false, but they are never both true.
            If mIsEmail Then mIsFTP = False
        End Set
    End Property

    Public Property IsFTP() As Boolean
        Get
            Return mIsFTP
        End Get
        Set(ByVal value As Boolean)
            mIsFTP = value
            ' Mirror of the IsEmail rule, so whichever flag was set true last wins.
            If mIsFTP Then mIsEmail = False
        End Set
    End Property

    ''' <summary>
    ''' Builds the print list as Parametro pairs, each holding a localized label and the value as
    ''' text, in a fixed order. Periodo, DebugON and CancellaFile are left out.
    ''' </summary>
    Public Function ParametriStampa() As ArrayList
        Dim a As New ArrayList
        With Me
            ' Boolean.ToString yields the fixed text True or False, whatever the culture.
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_IsEmail, .IsEmail.ToString()))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_IsEmail, .IsFTP.ToString()))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_TimeoutPPP, .TimeoutPPP.ToString()))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_TimeoutEmail, .TimeoutEmail.ToString()))
            ' Format "t" is the current culture's short time pattern, so only the time of day
            ' appears, for example 14:30 under a 24-hour culture, and the date part is dropped.
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_OraInvio, .OraInvio.ToString("t")))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_ServerPosta, .ServerPosta))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_CentroServiziPPP, .CentroServiziPPP))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_Utente, .Utente))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_Password, .Password))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_StringaModem, .StringaModem))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_EmailFrom, .EmailFrom))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_EmailTo, .EmailTo))
            a.Add(New Parametro(TestiNs.TestiLoc.Allarme.VarLog_Oggetto, .Oggetto))
        End With
        Return a
    End Function

    ''' <summary>
    ''' Writes every property, including DebugON and CancellaFile, under the VarLog section. Passing
    ''' Nothing for ini makes the call do nothing.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As INI)
        If ini IsNot Nothing Then
            Dim a As String
            With Me
                ' Keep the caller's current section so the INI object is left pointing where it
                ' was found.
                a = ini.Sezione
                ini.Sezione = sezVarLog
                ini.ScriviChiave(chIsEmail, .IsEmail)
                ini.ScriviChiave(chIsFTP, .IsFTP)
                ' Invariant formatting gives month/day/year with 24-hour time, for example
                ' 01/01/2000 00:00:00. ReadFromIni parses that same form with invariant info, so
                ' the value round-trips whatever the machine's culture is.
                ini.ScriviChiave(chOraInvio, .OraInvio.ToString(DateTimeFormatInfo.InvariantInfo))
                ini.ScriviChiave(chPeriodo, .Periodo)
                ini.ScriviChiave(chCentroServiziPPP, .CentroServiziPPP)
                ini.ScriviChiave(chStringaModem, .StringaModem)
                ini.ScriviChiave(chUtente, .Utente)
                ini.ScriviChiave(chPassword, .Password)
                ini.ScriviChiave(chTimeoutPPP, .TimeoutPPP)
                ini.ScriviChiave(chTimeoutEmail, .TimeoutEmail)
                ini.ScriviChiave(chServerPosta, .ServerPosta)
                ini.ScriviChiave(chEmailFrom, .EmailFrom)
                ini.ScriviChiave(chEmailTo, .EmailTo)
                ini.ScriviChiave(chOggetto, .Oggetto)
                ini.ScriviChiave(chDebugON, .DebugON)
                ini.ScriviChiave(chCancellaFile, .CancellaFile)
                ' Restore the caller's section, because any key reads or writes after this call
                ' depend on it.
                ini.Sezione = a
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills every property from the VarLog section. The second argument for each key equals that
    ''' field's initial value. Passing Nothing for ini leaves the object unchanged.
    ''' </summary>
    Public Sub ReadFromIni(ByVal ini As INI)
        If ini IsNot Nothing Then
            Dim a As String
            With Me
                a = ini.Sezione
                ini.Sezione = sezVarLog
                ' A stored value that DateTime.Parse cannot read throws here, before any other
                ' property is set and before the caller's section is restored.
                .OraInvio = DateTime.Parse(ini.LeggiChiave(chOraInvio, "01/01/2000 00:00:00"), DateTimeFormatInfo.InvariantInfo)
                .Periodo = ini.LeggiChiave(chPeriodo, 4)
                .CentroServiziPPP = ini.LeggiChiave(chCentroServiziPPP, String.Empty)
                .StringaModem = ini.LeggiChiave(chStringaModem, String.Empty)
                .Utente = ini.LeggiChiave(chUtente, String.Empty)
                .Password = ini.LeggiChiave(chPassword, String.Empty)
                .TimeoutPPP = ini.LeggiChiave(chTimeoutPPP, 60)
                .TimeoutEmail = ini.LeggiChiave(chTimeoutEmail, 10)
                .ServerPosta = ini.LeggiChiave(chServerPosta, String.Empty)
                .EmailFrom = ini.LeggiChiave(chEmailFrom, String.Empty)
                .EmailTo = ini.LeggiChiave(chEmailTo, String.Empty)
                .Oggetto = ini.LeggiChiave(chOggetto, String.Empty)
                ' IsEmail is assigned before IsFTP, and both go through the exclusive setters.
                ' Stored True/True therefore ends with email off and FTP on, while True/False
                ' keeps email on.
                .IsEmail = ini.LeggiChiave(chIsEmail, False)
                .IsFTP = ini.LeggiChiave(chIsFTP, False)
                .DebugON = ini.LeggiChiave(chDebugON, False)
                .CancellaFile = ini.LeggiChiave(chCancellaFile, False)
                ' Put back the section that was current before the read.
                ini.Sezione = a
            End With
        End If
    End Sub
End Class
