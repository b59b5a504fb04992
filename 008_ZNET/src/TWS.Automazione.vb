' Holds the TWS automation settings (SMS commands, RTU alarm sending, counters, pump rotation, IEC
' 870, flash memory) and saves and loads them through one INI file. AutomazioneWriteToIni and
' AutomazioneReadFromIni pass the same INI to each settings object in the same order.
' GestioneFlash keeps three running counters that RicalcolaNA resets and then draws from to give
' each variable and bit its network address. The PLC counter serves public project variables and
' every module's enabled public bits, so the order of RicalcolaNA's loops decides each address.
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
    Private mVariabili As EVLETIX.Variabili.Variabili = New EVLETIX.Variabili.Variabili()
    Private mMemoriaFlash As GestioneFlash = New GestioneFlash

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
    ''' A count above 84 channels always refuses. Otherwise a MaxChannels of 0 means no limit.
    ''' Example: with MaxChannels 10, 9 channels give True and 10 give False.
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
            ' The module is linked back to this TWS and registers its variable names before it is
            ' stored. Setting Nothing clears the field without touching the module it held.
            If (AValue IsNot Nothing) Then
                AValue.TWS = Me
                AValue.AddVariableNames()
            End If
            mModuloRTU2 = AValue
        End Set
    End Property

    ''' <summary>
    ''' Writes the alarm sending, SMS commands, counters, pump rotation, IEC 870 and flash settings into the
    ''' project file, each in its own section (Salva calls it).
    ''' </summary>
    Private Sub AutomazioneWriteToIni(ByVal ini As INI)
        mAllarmiRTU.WriteToIni(ini)
        mComandiSMS.WriteToIni(ini)
        mContatori.WriteToIni(ini)
        mContascatti.WriteToIni(ini)
        mRotazionePompe.WriteToIni(ini)
        mIEC870.WriteToIni(ini)
        mMemoriaFlash.WriteToIni(ini)
    End Sub

    ''' <summary>Reads back what AutomazioneWriteToIni wrote (Leggi calls it).</summary>
    Private Sub AutomazioneReadFromIni(ByVal ini As INI)
        mAllarmiRTU.ReadFromIni(ini)
        mComandiSMS.ReadFromIni(ini)
        mContatori.ReadFromIni(ini)
        mContascatti.ReadFromIni(ini)
        mRotazionePompe.ReadFromIni(ini)
        mIEC870.ReadFromIni(ini)
        mMemoriaFlash.ReadFromIni(ini)
    End Sub

    Public Property MemoriaFlash() As TWS.GestioneFlash
        Get
            Return mMemoriaFlash
        End Get
        Set(ByVal value As TWS.GestioneFlash)
            mMemoriaFlash = value
        End Set
    End Property

    Public Class GestioneFlash
#Region "Costanti"
        Private Const chNumVarFlash As String = "NumVarFlash"
        Private Const chTimeUpdateFlash As String = "TimeUpdateFlash"
        Private Const chIndicePLC As String = "IndicePLC"
        Private Const chIndiceIO As String = "IndiceIO"
        Private Const chIndiceFlash As String = "IndiceFlash"

        ''' <summary>
        ''' The three ranges the counters map into. PLC addresses start at 1, IO addresses at 4000
        ''' (3999 + 1), and Flash addresses at 6016 (3999 + 2000 + 16 + 1).
        ''' </summary>
        Private Const OffsetPLC As Integer = 0
        Private Const OffsetIO As Integer = OffsetPLC + 3999
        Private Const VarFlashFisse As Integer = 16
        Private Const OffsetFlash As Integer = OffsetIO + 2000 + VarFlashFisse

#End Region

#Region "Variabili Membro"
        Private mNumVarFlash As Integer
        Private mTimeUpdateFlash As Integer
        Private mIndicePLC As Integer = 0
        Private mIndiceFlash As Integer = 0
        Private mIndiceIO As Integer = 0
#End Region

#Region "Proprieta'"
        Public ReadOnly Property Tk_flash() As String
            Get
                Dim res As String
                ' The word count includes the VarFlashFisse words. Example: NumVarFlash 20 and
                ' TimeUpdateFlash 5 give "NumeroWord:=36;" and "T_Update_Flash:= t#5m;", each
                ' ending in CRLF.
                res = "NumeroWord:=" & (mNumVarFlash + VarFlashFisse) & ";" & vbCrLf
                res &= "T_Update_Flash:= t#" & mTimeUpdateFlash & "m;" & vbCrLf
                Return res
            End Get
        End Property

        ''' <summary>
        ''' This is the last PLC address handed out, or the bare offset if none has been issued
        ''' since the reset. IndiceFlash and IndiceIO below work the same way.
        ''' </summary>
        Public ReadOnly Property IndicePLC() As Integer
            Get
                Return mIndicePLC + OffsetPLC
            End Get
        End Property

        Public ReadOnly Property IndiceFlash() As Integer
            Get
                Return mIndiceFlash + OffsetFlash
            End Get
        End Property

        Public ReadOnly Property IndiceIO() As Integer
            Get
                Return mIndiceIO + OffsetIO
            End Get
        End Property

        Public Property NumVarFlash() As Integer
            Get
                Return mNumVarFlash
            End Get
            Set(ByVal Value As Integer)
                mNumVarFlash = Value
            End Set
        End Property

        Public Property TimeUpdateFlash() As Integer
            Get
                Return mTimeUpdateFlash
            End Get
            Set(ByVal Value As Integer)
                mTimeUpdateFlash = Value
            End Set
        End Property

#End Region

#Region "metodi"
        Friend Sub New()

        End Sub

        Public Sub ReadFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With Me
                ' Reads from the section named after this class, then restores the caller's
                ' section. The counts fall back to the configured defaults, and the counters fall
                ' back to 0.
                Dim s As String = ini.Sezione
                ini.Sezione = Me.GetType.Name
                Dim c As ClsCostanti.clsTws = Config.Costante.TWS
                .mNumVarFlash = ini.LeggiChiave(chNumVarFlash, c.NumVarFlash.Default)
                .mTimeUpdateFlash = ini.LeggiChiave(chTimeUpdateFlash, c.TimeUpdateFlash.Default)
                .mIndiceFlash = ini.LeggiChiave(chIndiceFlash, 0)
                .mIndiceIO = ini.LeggiChiave(chIndiceIO, 0)
                .mIndicePLC = ini.LeggiChiave(chIndicePLC, 0)
                c = Nothing
                ini.Sezione = s
            End With
        End Sub


        Public Sub WriteToIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            With Me
                Dim s As String = ini.Sezione
                ' The counters are saved too, so after a load the next GetIndexNA continues from
                ' the stored value.
                ini.Sezione = Me.GetType.Name
                ini.ScriviChiave(chNumVarFlash, .mNumVarFlash)
                ini.ScriviChiave(chTimeUpdateFlash, .mTimeUpdateFlash)

                ini.ScriviChiave(chIndiceFlash, .mIndiceFlash)
                ini.ScriviChiave(chIndiceIO, .mIndiceIO)
                ini.ScriviChiave(chIndicePLC, .mIndicePLC)

                ini.Sezione = s
            End With
        End Sub

        ''' <summary>
        ''' Increments the chosen counter before mapping it, so the first address in each range is
        ''' offset + 1. A kind not listed here returns 0 and changes no counter.
        ''' </summary>
        Public Function GetIndexNA(ByVal tipo As TipoIndiceNA) As Integer
            Dim res As Integer
            Select Case tipo
                Case TipoIndiceNA.Flash
                    mIndiceFlash += 1
                    res = mIndiceFlash + OffsetFlash
                Case TipoIndiceNA.IO
                    mIndiceIO += 1
                    res = mIndiceIO + OffsetIO
                Case TipoIndiceNA.PLC
                    mIndicePLC += 1
                    res = mIndicePLC + OffsetPLC
            End Select
            Return res
        End Function

        ''' <summary>
        ''' Must run before a full renumbering. Without it, addresses keep climbing from the
        ''' previous run.
        ''' </summary>
        Public Sub ResetIndexNA()
            mIndicePLC = 0
            mIndiceFlash = 0
            mIndiceIO = 0
        End Sub

#End Region

    End Class

    Public Sub RicalcolaNA()
        Dim VarBit As Variabili.VariableBit
        Dim Var As Variabili.Variable
        Dim modulo As Moduli.Modulo

        ' Every address below depends on this reset and on the loop order. Adding, removing or
        ' moving a variable shifts all the addresses after it in the same counter.
        MemoriaFlash.ResetIndexNA()

        For Each Var In Me.Variables
            ' Flash takes precedence over IsPublic. A variable that is neither gets 0, and
            ' NumRegistro copies whatever was set.
            If Var.Flash Then
                Var.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.Flash)
            ElseIf Var.IsPublic Then
                Var.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.PLC)
            Else
                Var.NetworkAddress = 0
            End If
            Var.NumRegistro = Var.NetworkAddress
        Next

        If Me.IsRTU1 Then

            ' Module variables that are not both IsPlcINI and public keep their previous
            ' NetworkAddress, because they are not cleared here. Their NumRegistro is not updated
            ' either.
            For Each Var In Me.ModuloRTU1.Variables
                If Var.IsPlcINI AndAlso Var.IsPublic Then Var.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.IO)
            Next

            For Each VarBit In Me.ModuloRTU1.Bits
                ' Module bits take addresses from the PLC counter, after all the project's public
                ' variables. Example: with 3 public project variables, the first enabled public
                ' bit of RTU1 gets 4.
                If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBit.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.PLC)
            Next

            ' RTU2 is numbered only when the project is RTU1 and a second module has been set. Its
            ' addresses continue RTU1's counters.
            If Me.ModuloRTU2 IsNot Nothing Then
                For Each Var In Me.ModuloRTU2.Variables
                    If Var.IsPlcINI AndAlso Var.IsPublic Then Var.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.IO)
                Next

                For Each VarBit In Me.ModuloRTU2.Bits
                    If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBit.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.PLC)
                Next
            End If

        End If

        ' Other modules continue the same IO and PLC counters, in collection order.
        For Each modulo In Me.Moduli

            For Each Var In modulo.Variables
                If Var.IsPlcINI AndAlso Var.IsPublic Then Var.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.IO)
            Next

            For Each VarBit In modulo.Bits
                If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBit.NetworkAddress = MemoriaFlash.GetIndexNA(TipoIndiceNA.PLC)
            Next

        Next

    End Sub

    Public ReadOnly Property Variabili() As EVLETIX.Variabili.Variabili
        Get
            Return mVariabili
        End Get
    End Property

    Partial Public Class OpzioniTWS
        ''' <summary>
        ''' 0 means no limit for IsChannelAvailable, although its fixed ceiling of 84 still applies.
        ''' </summary>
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
