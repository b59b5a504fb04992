Imports Landador.Configurazione

''' <summary>
''' Members of the older configurator's TWS that its telecontrol and automation screens use (SMS
''' commands and states, alarm sending of the RTU, counters, pump rotation, IEC 870).
''' </summary>
Partial Public Class TWS

#Region " Automazione "
    Private mComandiSMS As CmdSMS = New CmdSMS(Me)
    Private mAllarmiRTU As AllarmiRTU = New AllarmiRTU
    Private mContatori As ContatoreCollection = New ContatoreCollection
    Private mContascatti As ContascattiCollection = New ContascattiCollection
    Private mRotazionePompe As RotazionePompe = New RotazionePompe
    Private mIEC870 As IEC870 = New IEC870(Me)
    Private mModuloRTU2 As ZNET.Moduli.Modulo

    Public ReadOnly Property ComandiSMS() As CmdSMS
        Get
            Return mComandiSMS
        End Get
    End Property

    Public ReadOnly Property AllarmiRTU() As AllarmiRTU
        Get
            Return mAllarmiRTU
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

    Public ReadOnly Property IEC870 As IEC870
        Get
            Return mIEC870
        End Get
    End Property

    ''' <summary>
    ''' More than 84 channels always reports unavailable, whatever the options say. MaxChannels 0
    ''' means the project sets no limit. Otherwise a new channel fits only while the count is below
    ''' MaxChannels: with MaxChannels 16, 15 channels gives True and 16 gives False.
    ''' </summary>
    Public Function IsChannelAvailable() As Boolean
        If DR.Tabelle.Channels.Count > 84 Then
            Return False
        ElseIf Opzioni.MaxChannels = 0 Then
            Return True
        Else
            Return DR.Tabelle.Channels.Count < Opzioni.MaxChannels
        End If
    End Function

    Public Property ModuloRTU2() As ZNET.Moduli.Modulo
        Get
            Return mModuloRTU2
        End Get
        Set(ByVal AValue As ZNET.Moduli.Modulo)
            If (AValue IsNot Nothing) Then
                AValue.TWS = Me
                AValue.AddVariableNames()
            End If
            mModuloRTU2 = AValue
        End Set
    End Property

    ''' <summary>
    ''' Writes the alarm sending, SMS commands, counters, pump rotation and IEC 870 settings into the
    ''' project file, each in its own section (Salva calls it).
    ''' </summary>
    Private Sub AutomazioneWriteToIni(ByVal ini As INI)
        mAllarmiRTU.WriteToIni(ini)
        mComandiSMS.WriteToIni(ini)
        mContatori.WriteToIni(ini)
        mContascatti.WriteToIni(ini)
        mRotazionePompe.WriteToIni(ini)
        mIEC870.WriteToIni(ini)
    End Sub

    ''' <summary>Reads back what AutomazioneWriteToIni wrote (Leggi calls it).</summary>
    Private Sub AutomazioneReadFromIni(ByVal ini As INI)
        mAllarmiRTU.ReadFromIni(ini)
        mComandiSMS.ReadFromIni(ini)
        mContatori.ReadFromIni(ini)
        mContascatti.ReadFromIni(ini)
        mRotazionePompe.ReadFromIni(ini)
        mIEC870.ReadFromIni(ini)
    End Sub

    Partial Public Class OpzioniTWS
        Public Property MaxChannels() As Integer
            Get
                Return mMaxChannels
            End Get
            Set(ByVal value As Integer)
                mMaxChannels = value
            End Set
        End Property
    End Class
#End Region

End Class
