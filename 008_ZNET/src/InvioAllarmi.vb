''' <summary>
''' Holds the settings for alarm notifications: a message prefix, a debug flag, and, for each of
''' eight groups, an enable flag, a description, an SMS number string and an email string. The group
''' settings live in four parallel arrays indexed by group number. The indexed properties read and
''' write those arrays and ignore out-of-range indexes. WriteToIni and ReadFromIni save and load the
''' whole set under an INI section named after the runtime type, then put the caller's section back.
''' </summary>
Public Class InvioAllarmi
    'serve per inviare notifiche in caso di allarmi
    Public Const NumGruppiALLARMI As Integer = 8
    Private mPrefissoMessaggio As String = String.Empty    'inserito nel testo prima di segnalare l'anomalia, utile per indicare la sorgente
    Private mIsDebug As Boolean = False

    ''' <summary>
    ''' The four arrays are parallel: slot i in each one belongs to the same group, so they must
    ''' keep the same length.
    ''' </summary>
    Private mEnableGruppo() As Boolean = New Boolean(NumGruppiALLARMI - 1) {}
    Private mDescGruppo() As String = New String(NumGruppiALLARMI - 1) {}
    Private mNumeriSMS() As String = New String(NumGruppiALLARMI - 1) {}
    Private mEmail() As String = New String(NumGruppiALLARMI - 1) {}

    ''' <summary>
    ''' Defaults for every group are disabled, description "Gruppo i" (for example "Gruppo 3") and
    ''' empty SMS and email strings.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To NumGruppiALLARMI - 1
            mEnableGruppo(i) = False
            mDescGruppo(i) = "Gruppo " & i
            mNumeriSMS(i) = String.Empty
            mEmail(i) = String.Empty
        Next
    End Sub
    Public Property PrefissoMessaggio() As String
        Get
            Return mPrefissoMessaggio
        End Get
        Set(ByVal Value As String)
            mPrefissoMessaggio = Value
        End Set
    End Property
    Public Property IsDebug() As Boolean
        Get
            Return mIsDebug
        End Get
        Set(ByVal Value As Boolean)
            mIsDebug = Value
        End Set
    End Property

#Region " Gruppi "
    ''' <summary>
    ''' As the Default property, the instance can be indexed directly, so obj(2) = True enables
    ''' group 2. An index such as -1 or 8 reads as False, and writing to it does nothing instead of
    ''' throwing.
    ''' </summary>
    Default Public Property EnableGruppo(ByVal i As Integer) As Boolean
        Get
            If i < 0 OrElse i > NumGruppiALLARMI - 1 Then
                Return False
            Else
                Return mEnableGruppo(i)
            End If
        End Get
        Set(value As Boolean)
            If i >= 0 AndAlso i < NumGruppiALLARMI Then
                mEnableGruppo(i) = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same range rule as EnableGruppo, with an empty string returned for out-of-range
    ''' reads.
    ''' </summary>
    Public Property DescGruppo(ByVal i As Integer) As String
        Get
            If i < 0 OrElse i > NumGruppiALLARMI - 1 Then
                Return String.Empty
            Else
                Return mDescGruppo(i)
            End If
        End Get
        Set(value As String)
            If i >= 0 AndAlso i < NumGruppiALLARMI Then
                mDescGruppo(i) = value
            End If
        End Set
    End Property
    Public Property NumeriSMS(ByVal i As Integer) As String
        Get
            If i < 0 OrElse i > NumGruppiALLARMI - 1 Then
                Return String.Empty
            Else
                Return mNumeriSMS(i)
            End If
        End Get
        Set(value As String)
            If i >= 0 AndAlso i < NumGruppiALLARMI Then
                mNumeriSMS(i) = value
            End If
        End Set
    End Property
    Public Property Email(ByVal i As Integer) As String
        Get
            If i < 0 OrElse i > NumGruppiALLARMI - 1 Then
                Return String.Empty
            Else
                Return mEmail(i)
            End If
        End Get
        Set(value As String)
            If i >= 0 AndAlso i < NumGruppiALLARMI Then
                mEmail(i) = value
            End If
        End Set
    End Property
#End Region

#Region " Variabili "
    ''' <summary>
    ''' Group keys get the group number appended, so groups 0 to 7 give "EnableGruppo0" through
    ''' "EnableGruppo7", and likewise for the other three.
    ''' </summary>
    Const chPrefissoMessaggio As String = "PrefissoMessaggio"
    Const chIsDebug As String = "IsDebug"
    Const chEnableGruppo As String = "EnableGruppo"
    Const chDescGruppo As String = "DescGruppo"
    Const chNumeriSMS As String = "NumeriSMS"
    Const chEmail As String = "Email"
    ''' <summary>
    ''' A Nothing ini is skipped. The current section is saved before switching to this type's name
    ''' and restored at the end, so the caller's section is unchanged.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI)
        If ini IsNot Nothing Then
            Dim sezione As String = ini.Sezione
            ' GetType().Name gives the runtime type name, so a derived class would use its own
            ' section.
            ini.Sezione = [GetType]().Name

            ini.ScriviChiave(chPrefissoMessaggio, mPrefissoMessaggio)
            ini.ScriviChiave(chIsDebug, mIsDebug)
            For i As Integer = 0 To NumGruppiALLARMI - 1
                ini.ScriviChiave(chEnableGruppo & i, mEnableGruppo(i))
                ini.ScriviChiave(chDescGruppo & i, mDescGruppo(i))
                ini.ScriviChiave(chNumeriSMS & i, mNumeriSMS(i))
                ini.ScriviChiave(chEmail & i, mEmail(i))
            Next
            ini.Sezione = sezione
        End If
    End Sub
    ''' <summary>
    ''' Uses the same keys and section as WriteToIni and overwrites every field. The second argument
    ''' of each LeggiChiave call matches the constructor's default.
    ''' </summary>
    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI)
        If ini IsNot Nothing Then
            Dim sezione As String = ini.Sezione
            ini.Sezione = [GetType]().Name

            mPrefissoMessaggio = ini.LeggiChiave(chPrefissoMessaggio, String.Empty)
            mIsDebug = ini.LeggiChiave(chIsDebug, False)
            For i As Integer = 0 To NumGruppiALLARMI - 1
                mEnableGruppo(i) = ini.LeggiChiave(chEnableGruppo & i, False)
                ' A missing key gives the "Gruppo N" text set by the constructor.
                mDescGruppo(i) = ini.LeggiChiave(chDescGruppo & i, "Gruppo " & i)
                mNumeriSMS(i) = ini.LeggiChiave(chNumeriSMS & i, String.Empty)
                mEmail(i) = ini.LeggiChiave(chEmail & i, String.Empty)
            Next
            ' Restores the caller's section so later reads and writes by the caller land where
            ' they expect.
            ini.Sezione = sezione
        End If
    End Sub
#End Region

End Class
