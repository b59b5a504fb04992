' Holds the SMS command and status configuration of a TWS and turns it into text. CmdSMS keeps
' five phone numbers, sixteen command slots each bound to a variable name, and three StatiSMS
' sets, each with two analog and two boolean variable names plus descriptions. ReadFromIni and
' WriteToIni move this state to and from an INI section. FileCNF renders it as header/value line
' pairs, Update_V emits assignment statements, and CheckNomiVariabili reports names the parent TWS
' cannot resolve, all through the parent's GetVariabileFromName and GetVariabileBitFromName
' lookups. mVariabili starts with Nothing elements and CheckNomiVariabili and Update_V read their
' Length, so ReadFromIni, which fills every slot with at least an empty string, must run first.
Imports Landador.Configurazione

Partial Public Class TWS


#Region " CmdSMS "
    Partial Public Class CmdSMS

        ''' <summary>
        ''' Returns one localized error message per configured variable name that resolves neither
        ''' as a word variable nor as a bit variable. Empty names and disabled sections add nothing,
        ''' so an empty list means every checked name resolved. Command slots are reported with
        ''' their 1-based slot number (1–16). Status names are reported with their set number (1–3),
        ''' so up to four messages can carry the same number: an unknown VarAna1 and an unknown
        ''' VarBool2 in the second set both yield number 2.
        ''' </summary>
        Public Function CheckNomiVariabili() As ArrayList
            Dim mRes As New ArrayList

            Dim s As String
            Dim sTmp As String
            Dim i As Integer

            If mAbilitazioneCmd Then
                For i = 0 To 15
                    sTmp = mVariabili(i)
                    If sTmp.Length > 0 Then
                        ' A name is accepted if either lookup finds it, so a bit variable is as
                        ' valid here as a word variable.
                        If mParent.GetVariabileFromName(sTmp) Is Nothing AndAlso _
                            mParent.GetVariabileBitFromName(sTmp) Is Nothing Then
                            s = TestiNs.TestiLoc.Common.ErrorComandiSMSFormat(i + 1, sTmp)
                            mRes.Add(s)
                        End If
                    End If
                Next
            End If

            If mAbilitazioneStati Then
                ' Each set is checked in the order VarAna1, VarAna2, VarBool1, VarBool2, which is
                ' also the order of its messages in the result.
                For i = 0 To 2
                    sTmp = StatiSMS(i).VarAna1
                    If sTmp.Length > 0 Then
                        If mParent.GetVariabileFromName(sTmp) Is Nothing AndAlso _
                            mParent.GetVariabileBitFromName(sTmp) Is Nothing Then
                            s = TestiNs.TestiLoc.Common.ErrorComandiSMSFormat(i + 1, sTmp)
                            mRes.Add(s)
                        End If
                    End If
                    sTmp = StatiSMS(i).VarAna2
                    If sTmp.Length > 0 Then
                        If mParent.GetVariabileFromName(sTmp) Is Nothing AndAlso _
                            mParent.GetVariabileBitFromName(sTmp) Is Nothing Then
                            s = TestiNs.TestiLoc.Common.ErrorComandiSMSFormat(i + 1, sTmp)
                            mRes.Add(s)
                        End If
                    End If
                    sTmp = StatiSMS(i).VarBool1
                    If sTmp.Length > 0 Then
                        If mParent.GetVariabileFromName(sTmp) Is Nothing AndAlso _
                            mParent.GetVariabileBitFromName(sTmp) Is Nothing Then
                            s = TestiNs.TestiLoc.Common.ErrorComandiSMSFormat(i + 1, sTmp)
                            mRes.Add(s)
                        End If
                    End If
                    sTmp = StatiSMS(i).VarBool2
                    If sTmp.Length > 0 Then
                        If mParent.GetVariabileFromName(sTmp) Is Nothing AndAlso _
                            mParent.GetVariabileBitFromName(sTmp) Is Nothing Then
                            s = TestiNs.TestiLoc.Common.ErrorComandiSMSFormat(i + 1, sTmp)
                            mRes.Add(s)
                        End If
                    End If
                Next
            End If

            Return mRes
        End Function

#Region " .cnf file "

        ''' <summary>
        ''' Renders the configuration as a fixed sequence of pairs: a header line between dashes,
        ''' then the value on the next line. The position of each pair is the whole layout of the
        ''' text, so inserting, removing or reordering a block shifts every value after it. Booleans
        ''' go out as 1 or 0, and several integer settings are scaled by 1000.
        ''' </summary>
        Public Function FileCNF() As String
            Dim sRet As String = "--- GET SMS ---" & vbNewLine

            sRet &= "--  ABILITAZIONE RICEZIONE SMS--" & vbNewLine
            ' CInt(True) is -1 in Visual Basic, so Math.Abs turns the flag into 1 or 0.
            ' Abilitazione is true when either the command section or the status section is
            ' enabled.
            sRet &= Math.Abs(CInt(Abilitazione)) & vbNewLine

            sRet &= "-- TEMPO SEPARAZIONE RICHIESTE MODEM --" & vbNewLine
            ' Scaled by 1000: the default interval of 30 read by ReadFromIni is written as 30000.
            sRet &= (mIntervalloRichieste * 1000) & vbNewLine

            Dim i As Integer
            ' Phone slots get 1-based headers (NUM RICEZ 1 to 5). An empty or Nothing slot
            ' concatenates as an empty value line, so later positions stay fixed.
            For i = 0 To 4
                sRet &= "-- NUM RICEZ " & (i + 1) & " --" & vbNewLine
                sRet &= mNumeriTelefonici(i) & vbNewLine
            Next

            sRet &= "-- CODICE --" & vbNewLine
            sRet &= mCodice & vbNewLine

            ' All sixteen command strings are written in slot order whether or not the slot has a
            ' variable bound, unlike Update_V, which skips slots with an empty variable.
            For i = 0 To 15
                sRet &= "-- CMD " & (i + 1) & " --" & vbNewLine
                sRet &= mCmd(i) & vbNewLine
            Next

            sRet &= "-- CENTRO SERVIZI --" & vbNewLine
            sRet &= CentroServiziSMS & vbNewLine

            ' This header is followed by an empty line instead of a value, so it still occupies
            ' one header/value pair.
            sRet &= "-- XXXXXX --" & vbNewLine & vbNewLine

            sRet &= "-- NOME IMPIANTO --" & vbNewLine
            sRet &= NomeImpianto & vbNewLine

            ' TimeoutSMS is written unscaled here and again after DEBUG. TimeSeparazione,
            ' TimeoutSMSMax and RetrySMS are multiplied by 1000, so the default 600 for
            ' TimeSeparazione becomes 600000.
            sRet &= "-- TIMEOUT SMS --" & vbNewLine
            sRet &= TimeoutSMS & vbNewLine

            sRet &= "-- TIMER SEPARAZIONE --" & vbNewLine
            sRet &= (TimeSeparazione * 1000).ToString & vbNewLine

            sRet &= "-- DEBUG --" & vbNewLine
            sRet &= Math.Abs(CInt(IsDebug)).ToString & vbNewLine

            sRet &= "-- TIMEOUT SMS --" & vbNewLine
            sRet &= TimeoutSMS & vbNewLine

            sRet &= "-- TIMEOUT SMS MAX --" & vbNewLine
            sRet &= (TimeoutSMSMax * 1000).ToString & vbNewLine

            sRet &= "-- RETRY SMS --" & vbNewLine
            sRet &= (RetrySMS * 1000).ToString & vbNewLine

            ' Sets are numbered 1 to 3 in the headers while the array index is i - 1. Each set
            ' contributes its four descriptions in the order ANA1, ANA2, DIG1, DIG2; the variable
            ' names themselves are not written.
            For i = 1 To 3
                sRet &= "-- SET " & i & " DESC ANA1 --" & vbNewLine
                sRet &= StatiSMS(i - 1).DescVarAna1 & vbNewLine

                sRet &= "-- SET " & i & " DESC ANA2 --" & vbNewLine
                sRet &= StatiSMS(i - 1).DescVarAna2 & vbNewLine

                sRet &= "-- SET " & i & " DESC DIG1 --" & vbNewLine
                sRet &= StatiSMS(i - 1).DescVarBool1 & vbNewLine

                sRet &= "-- SET " & i & " DESC DIG2 --" & vbNewLine
                sRet &= StatiSMS(i - 1).DescVarBool2 & vbNewLine
            Next

            Return sRet
        End Function

#End Region

#Region " _v.dat file "

        ''' <summary>
        ''' Builds the statement text that binds configured variables. It starts with a #combinatory
        ''' line and adds one line per bound command slot and per resolvable status variable. It
        ''' always ends with UPDATE_V:=TRUE;, so with both sections disabled the result is just
        ''' those two lines.
        ''' </summary>
        Public Function Update_V() As String
            Dim sRet As String = "#combinatory" & vbNewLine
            Dim oVar As ZNET.Variabili.Variable
            Dim oVarBit As ZNET.Variabili.VariableBit

            If AbilitazioneCmd Then
                For i As Integer = 0 To 15
                    If mVariabili(i).Length > 0 Then
                        ' Slot i copies bit i of INPUT into its variable only while bit i of
                        ' ABILITA is set. For slot 4 bound to X the line is IF Bit(4,ABILITA) THEN
                        ' X:= Bit(4,INPUT) ;END_IF;. Command names are not looked up here, so an
                        ' unresolved name still produces a line; such names are reported by
                        ' CheckNomiVariabili.
                        sRet = sRet & "IF Bit(" & i & ",ABILITA) THEN " & mVariabili(i) & ":= Bit(" & i & ",INPUT) ;END_IF;" & vbNewLine
                    End If
                Next
            End If

            If AbilitazioneStati Then
                For i As Integer = 0 To 2
                    ' Target names are SETA or SETD followed by the 1-based set number and the
                    ' slot 1 or 2. For example, VarAna2 of the third set assigns SETA32.
                    With StatiSMS(i)
                        If .VarAna1.Length > 0 Then
                            ' Analog names are emitted only when they resolve as word variables; a
                            ' name found only as a bit variable produces nothing.
                            oVar = mParent.GetVariabileFromName(.VarAna1)
                            If Not oVar Is Nothing Then
                                ' Non-REAL word variables are wrapped in REAL(), so every SETA
                                ' target gets a real value.
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.REAL Then
                                    sRet = sRet & "SETA" & i + 1 & "1:=" & .VarAna1 & ";" & vbNewLine
                                Else
                                    sRet = sRet & "SETA" & i + 1 & "1:=REAL(" & .VarAna1 & ");" & vbNewLine
                                End If
                            End If
                        End If
                        If .VarAna2.Length > 0 Then
                            oVar = mParent.GetVariabileFromName(.VarAna2)
                            If Not oVar Is Nothing Then
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.REAL Then
                                    sRet = sRet & "SETA" & i + 1 & "2:=" & .VarAna2 & ";" & vbNewLine
                                Else
                                    sRet = sRet & "SETA" & i + 1 & "2:=REAL(" & .VarAna2 & ");" & vbNewLine
                                End If
                            End If
                        End If
                        ' A boolean name is emitted if it is a bit variable, and also if it is a
                        ' word variable of type BOOL. When both lookups succeed for the same name,
                        ' the SETD line appears twice. A word variable of any other type produces
                        ' nothing.
                        If .VarBool1.Length > 0 Then
                            oVarBit = mParent.GetVariabileBitFromName(.VarBool1)
                            If Not oVarBit Is Nothing Then
                                sRet = sRet & "SETD" & i + 1 & "1:=" & .VarBool1 & ";" & vbNewLine
                            End If
                            oVar = mParent.GetVariabileFromName(.VarBool1)
                            If Not oVar Is Nothing Then
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                    sRet = sRet & "SETD" & i + 1 & "1:=" & .VarBool1 & ";" & vbNewLine
                                End If
                            End If
                        End If
                        If .VarBool2.Length > 0 Then
                            oVarBit = mParent.GetVariabileBitFromName(.VarBool2)
                            If Not oVarBit Is Nothing Then
                                sRet = sRet & "SETD" & i + 1 & "2:=" & .VarBool2 & ";" & vbNewLine
                            End If
                            oVar = mParent.GetVariabileFromName(.VarBool2)
                            If Not oVar Is Nothing Then
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                    sRet = sRet & "SETD" & i + 1 & "2:=" & .VarBool2 & ";" & vbNewLine
                                End If
                            End If
                        End If
                    End With
                Next
            End If

            sRet = sRet & "UPDATE_V:=TRUE;" & vbNewLine

            Return sRet
        End Function

#End Region

    End Class
#End Region

    ''' <summary>
    ''' One status set of a CmdSMS: the names of two analog and two boolean variables and a
    ''' free-text description for each. The fields start as empty strings, so callers can test
    ''' Length without a Nothing check. Number is fixed at construction, and CmdSMS numbers its sets
    ''' 1 to 3.
    ''' </summary>
    Public Class StatiSMS
#Region "Membri"
        Private mVarAna1 As String = String.Empty
        Private mVarAna2 As String = String.Empty
        Private mVarBool1 As String = String.Empty
        Private mVarBool2 As String = String.Empty
        Private mDescVarAna1 As String = String.Empty
        Private mDescVarAna2 As String = String.Empty
        Private mDescVarBool1 As String = String.Empty
        Private mDescVarBool2 As String = String.Empty
        Private mNumber As Integer
#End Region

#Region "Costruttori"
        Friend Sub New(ByVal n As Integer)
            mNumber = n
        End Sub
#End Region

#Region "Proprieta'"
        Public ReadOnly Property Number() As Integer
            Get
                Return mNumber
            End Get
        End Property
        Public Property VarAna1() As String
            Get
                Return mVarAna1
            End Get
            Set(ByVal Value As String)
                mVarAna1 = Value
            End Set
        End Property
        Public Property VarAna2() As String
            Get
                Return mVarAna2
            End Get
            Set(ByVal Value As String)
                mVarAna2 = Value
            End Set
        End Property
        Public Property VarBool1() As String
            Get
                Return mVarBool1
            End Get
            Set(ByVal Value As String)
                mVarBool1 = Value
            End Set
        End Property
        Public Property VarBool2() As String
            Get
                Return mVarBool2
            End Get
            Set(ByVal Value As String)
                mVarBool2 = Value
            End Set
        End Property

        Public Property DescVarAna1() As String
            Get
                Return mDescVarAna1
            End Get
            Set(ByVal Value As String)
                mDescVarAna1 = Value
            End Set
        End Property
        Public Property DescVarAna2() As String
            Get
                Return mDescVarAna2
            End Get
            Set(ByVal Value As String)
                mDescVarAna2 = Value
            End Set
        End Property
        Public Property DescVarBool1() As String
            Get
                Return mDescVarBool1
            End Get
            Set(ByVal Value As String)
                mDescVarBool1 = Value
            End Set
        End Property
        Public Property DescVarBool2() As String
            Get
                Return mDescVarBool2
            End Get
            Set(ByVal Value As String)
                mDescVarBool2 = Value
            End Set
        End Property
#End Region

    End Class

    Partial Public Class CmdSMS
        ''' <summary>
        ''' Array sizes of the configuration. The loops in this class use the matching literal
        ''' bounds 4, 15 and 2 (or 1 to 3), so a change here must be made there as well.
        ''' </summary>
        Public Const NUM_NUMERI_TELEFONICI As Integer = 5
        Public Const NUM_VARIABILI As Integer = 16
        Public Const NUM_SET_STATI As Integer = 3

        ''' <summary>
        ''' Validation patterns. A phone number is an optional + and up to 15 digits, a variable
        ''' name up to 32 word characters, a command up to 15 word characters, and a description up
        ''' to 32 characters other than a line break. Every pattern also matches the empty string.
        ''' </summary>
        Public Const TEL_PATTERN As String = "^(\+?\d{0,15})$"
        Public Const VAR_PATTERN As String = "^(\w{0,32})$"
        Public Const CMD_PATTERN As String = "^(\w{0,15})$"
        Public Const DESC_PATTERN As String = "^(.{0,32})$"

#Region "Costanti"
        ''' <summary>
        ''' INI key names. Array entries append their 0-based index: NumeriTelefonici0 to
        ''' NumeriTelefonici4, Variabili0 to Variabili15 and Cmd0 to Cmd15. The status keys, such as
        ''' VarAna11 to VarAna13, use the 1-based set number instead. The description keys are
        ''' written as literals in ReadFromIni and WriteToIni and must stay identical in both.
        ''' </summary>
        Private Const chAbilitazioneCmd As String = "Abilitazione"
        Private Const chAbilitazioneStati As String = "AbilitazioneStati"
        Private Const chNumeriTelefonici As String = "NumeriTelefonici"
        Private Const chVariabili As String = "Variabili"
        Private Const chCmd As String = "Cmd"
        Private Const chCodice As String = "Codice"
        Private Const chIntervalloRichieste As String = "IntervalloRichieste"
        Private Const chNomeImpianto As String = "NomeImpianto"
        Private Const chCentroServiziSMS As String = "CentroServiziSMS"
        Private Const chTimeoutSMS As String = "TimeoutSMS"
        Private Const chTimeoutSMSMax As String = "TimeoutSMSMax"
        Private Const chRetrySMS As String = "RetrySMS"
        Private Const chTimeSeparazione As String = "TimeSeparazione"
        Private Const chIsDebug As String = "IsDebug"

        Private Const chVarAna1 As String = "VarAna1"
        Private Const chVarAna2 As String = "VarAna2"
        Private Const chVarBool1 As String = "VarBool1"
        Private Const chVarBool2 As String = "VarBool2"

#End Region

#Region "Membri"
        Private mParent As TWS
        Private mAbilitazioneCmd As Boolean
        Private mAbilitazioneStati As Boolean
        Private mIsDebug As Boolean

        ''' <summary>
        ''' Visual Basic array bounds are upper indexes, so size - 1 gives exactly 5, 16 and 16
        ''' elements.
        ''' </summary>
        Private mNumeriTelefonici(NUM_NUMERI_TELEFONICI - 1) As String
        Private mCmd(NUM_VARIABILI - 1) As String
        Private mVariabili(NUM_VARIABILI - 1) As String

        Private mStatiSMS(NUM_SET_STATI - 1) As StatiSMS

        Private mCodice As String
        Private mIntervalloRichieste As Integer
        Private mNomeImpianto As String = ""
        Private mCentroServiziSMS As String = ""
        ''' <summary>
        ''' These four timing defaults match the ones ReadFromIni uses for missing keys, so a fresh
        ''' object and one read from an empty section hold the same timing values.
        ''' </summary>
        Private mTimeoutSMS As Integer = BLOCCO_MAX
        Private mTimeoutSMSMax As Integer = 240
        Private mRetrySMS As Integer = 30
        Private mTimeSeparazione As Integer = 600
#End Region

#Region "Proprieta'"
        ''' <summary>
        ''' True when either section is enabled; FileCNF writes this combined flag, not the two
        ''' separate ones.
        ''' </summary>
        Public ReadOnly Property Abilitazione() As Boolean
            Get
                Return mAbilitazioneCmd OrElse mAbilitazioneStati
            End Get
        End Property
        Public Property AbilitazioneCmd() As Boolean
            Get
                Return mAbilitazioneCmd
            End Get
            Set(ByVal Value As Boolean)
                mAbilitazioneCmd = Value
            End Set
        End Property
        Public Property AbilitazioneStati() As Boolean
            Get
                Return mAbilitazioneStati
            End Get
            Set(ByVal Value As Boolean)
                mAbilitazioneStati = Value
            End Set
        End Property
        ''' <summary>
        ''' These properties return the internal arrays themselves, so writing an element through
        ''' them changes the configuration directly.
        ''' </summary>
        Public ReadOnly Property NumeriTelefonici() As String()
            Get
                Return mNumeriTelefonici
            End Get
        End Property
        Public ReadOnly Property Variabili() As String()
            Get
                Return mVariabili
            End Get
        End Property
        Public ReadOnly Property Comandi() As String()
            Get
                Return mCmd
            End Get
        End Property
        Public Property Codice() As String
            Get
                Return mCodice
            End Get
            Set(ByVal Value As String)
                mCodice = Value
            End Set
        End Property
        Public Property IntervalloRichieste() As Integer
            Get
                Return mIntervalloRichieste
            End Get
            Set(ByVal Value As Integer)
                mIntervalloRichieste = Value
            End Set
        End Property

        Public Property IsDebug() As Boolean
            Get
                Return mIsDebug
            End Get
            Set(ByVal value As Boolean)
                mIsDebug = value
            End Set
        End Property

        Public ReadOnly Property StatiSMS() As StatiSMS()
            Get
                Return mStatiSMS
            End Get
        End Property

        Public Property TimeSeparazione() As Integer
            Get
                Return mTimeSeparazione
            End Get
            Set(ByVal value As Integer)
                mTimeSeparazione = value
            End Set
        End Property

        Public Property TimeoutSMS() As Integer
            Get
                Return mTimeoutSMS
            End Get
            Set(ByVal value As Integer)
                mTimeoutSMS = value
            End Set
        End Property

        Public Property TimeoutSMSMax() As Integer
            Get
                Return mTimeoutSMSMax
            End Get
            Set(ByVal value As Integer)
                mTimeoutSMSMax = value
            End Set
        End Property

        Public Property RetrySMS() As Integer
            Get
                Return mRetrySMS
            End Get
            Set(ByVal value As Integer)
                mRetrySMS = value
            End Set
        End Property

        Public Property CentroServiziSMS() As String
            Get
                Return mCentroServiziSMS
            End Get
            Set(ByVal value As String)
                mCentroServiziSMS = value
            End Set
        End Property

        Public Property NomeImpianto() As String
            Get
                Return mNomeImpianto
            End Get
            Set(ByVal value As String)
                mNomeImpianto = value
            End Set
        End Property
#End Region

#Region "Costruttori"
        ''' <summary>
        ''' Creates all three status sets, numbered 1 to 3, so no StatiSMS element is Nothing after
        ''' construction.
        ''' </summary>
        Friend Sub New(ByVal t As TWS)
            For i As Integer = 0 To NUM_SET_STATI - 1
                mStatiSMS(i) = New StatiSMS(i + 1)
            Next
            mParent = t
        End Sub
#End Region

#Region "Metodi"
        ''' <summary>
        ''' Reads the whole configuration from the section named after the runtime type (CmdSMS),
        ''' then restores the section that was current before, so a caller sharing the INI object
        ''' keeps its position. Missing keys take these defaults: disabled flags, code 12345,
        ''' interval 30, empty names, and the field timing defaults. A Nothing INI leaves every
        ''' field unchanged.
        ''' </summary>
        Public Sub ReadFromIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            Dim sec As String = ini.Sezione
            Dim i As Integer
            ini.Sezione = Me.GetType.Name
            mAbilitazioneCmd = ini.LeggiChiave(chAbilitazioneCmd, False)
            mCodice = ini.LeggiChiave(chCodice, "12345")
            mIntervalloRichieste = ini.LeggiChiave(chIntervalloRichieste, 30)
            For i = 0 To 4
                mNumeriTelefonici(i) = ini.LeggiChiave(chNumeriTelefonici & i, "")
            Next
            For i = 0 To 15
                mVariabili(i) = ini.LeggiChiave(chVariabili & i, "")
            Next
            For i = 0 To 15
                mCmd(i) = ini.LeggiChiave(chCmd & i, "")
            Next
            With Me
                .AbilitazioneStati = ini.LeggiChiave(chAbilitazioneStati, False)
                .IsDebug = ini.LeggiChiave(chIsDebug, False)
                .NomeImpianto = ini.LeggiChiave(chNomeImpianto, "")
                .CentroServiziSMS = ini.LeggiChiave(chCentroServiziSMS, "")
                .TimeoutSMS = ini.LeggiChiave(chTimeoutSMS, BLOCCO_MAX)
                .TimeoutSMSMax = ini.LeggiChiave(chTimeoutSMSMax, 240)
                .RetrySMS = ini.LeggiChiave(chRetrySMS, 30)
                .TimeSeparazione = ini.LeggiChiave(chTimeSeparazione, 600)
            End With
            ' Status keys use the 1-based set number, so array index 0 reads VarAna11,
            ' DescVarAna11 and so on.
            For i = 1 To 3
                With mStatiSMS(i - 1)
                    .VarAna1 = ini.LeggiChiave(chVarAna1 & i, String.Empty)
                    .VarAna2 = ini.LeggiChiave(chVarAna2 & i, String.Empty)
                    .VarBool1 = ini.LeggiChiave(chVarBool1 & i, String.Empty)
                    .VarBool2 = ini.LeggiChiave(chVarBool2 & i, String.Empty)
                    .DescVarAna1 = ini.LeggiChiave("DescVarAna1" & i, String.Empty)
                    .DescVarAna2 = ini.LeggiChiave("DescVarAna2" & i, String.Empty)
                    .DescVarBool1 = ini.LeggiChiave("DescVarBool1" & i, String.Empty)
                    .DescVarBool2 = ini.LeggiChiave("DescVarBool2" & i, String.Empty)
                End With
            Next
            ini.Sezione = sec
        End Sub
        ''' <summary>
        ''' Writes the same keys ReadFromIni reads, in the same section, and restores the caller's
        ''' section afterwards. Empty phone numbers, variables, commands, status names and
        ''' descriptions are not written. Reading a missing key yields an empty string again, so
        ''' these values round-trip as empty.
        ''' </summary>
        Public Sub WriteToIni(ByVal ini As INI)
            If ini Is Nothing Then Exit Sub
            Dim nome As String = ini.Sezione
            Dim i As Integer
            ini.Sezione = Me.GetType.Name
            ini.ScriviChiave(chAbilitazioneCmd, mAbilitazioneCmd)
            ini.ScriviChiave(chCodice, mCodice)
            ini.ScriviChiave(chIntervalloRichieste, mIntervalloRichieste)
            For i = 0 To 4
                If mNumeriTelefonici(i) <> String.Empty Then ini.ScriviChiave(chNumeriTelefonici & i, mNumeriTelefonici(i))
            Next
            For i = 0 To 15
                If mVariabili(i) <> String.Empty Then ini.ScriviChiave(chVariabili & i, mVariabili(i))
            Next
            For i = 0 To 15
                If mCmd(i) <> String.Empty Then ini.ScriviChiave(chCmd & i, mCmd(i))
            Next
            With Me
                ini.ScriviChiave(chAbilitazioneStati, .mAbilitazioneStati)
                ini.ScriviChiave(chIsDebug, .mIsDebug)
                ini.ScriviChiave(chNomeImpianto, .NomeImpianto)
                ini.ScriviChiave(chCentroServiziSMS, .CentroServiziSMS)
                ini.ScriviChiave(chTimeoutSMS, .TimeoutSMS.ToString)
                ini.ScriviChiave(chTimeoutSMSMax, .TimeoutSMSMax.ToString)
                ini.ScriviChiave(chRetrySMS, .RetrySMS.ToString)
                ini.ScriviChiave(chTimeSeparazione, .TimeSeparazione)
            End With
            For i = 1 To 3
                With mStatiSMS(i - 1)
                    If .VarAna1 <> String.Empty Then ini.ScriviChiave(chVarAna1 & i, .VarAna1)
                    If .VarAna2 <> String.Empty Then ini.ScriviChiave(chVarAna2 & i, .VarAna2)
                    If .VarBool1 <> String.Empty Then ini.ScriviChiave(chVarBool1 & i, .VarBool1)
                    If .VarBool2 <> String.Empty Then ini.ScriviChiave(chVarBool2 & i, .VarBool2)

                    If .DescVarAna1 <> String.Empty Then ini.ScriviChiave("DescVarAna1" & i, .DescVarAna1)
                    If .DescVarAna2 <> String.Empty Then ini.ScriviChiave("DescVarAna2" & i, .DescVarAna2)
                    If .DescVarBool1 <> String.Empty Then ini.ScriviChiave("DescVarBool1" & i, .DescVarBool1)
                    If .DescVarBool2 <> String.Empty Then ini.ScriviChiave("DescVarBool2" & i, .DescVarBool2)
                End With
            Next
            ini.Sezione = nome
        End Sub

#End Region

    End Class

#Region " Classe SecretsPPP "
    ''' <summary>
    ''' Plain holder for a user name, password and address, all empty by default.
    ''' </summary>
    Public Class SecretsPPP
        Dim mUtente As String = ""
        Public Property Utente() As String
            Get
                Return mUtente
            End Get
            Set(ByVal Value As String)
                mUtente = Value
            End Set
        End Property

        Dim mPassword As String = ""
        Public Property Password() As String
            Get
                Return mPassword
            End Get
            Set(ByVal Value As String)
                mPassword = Value
            End Set
        End Property

        Dim mIndirizzo As String = ""
        Public Property Indirizzo() As String
            Get
                Return mIndirizzo
            End Get
            Set(ByVal Value As String)
                mIndirizzo = Value
            End Set
        End Property

    End Class
#End Region

#Region " Classe TunnelProtocol "
    ''' <summary>
    ''' Plain holder for one tunnel endpoint: an enabled flag, a name, an address and a port. As a
    ''' UShort, the port is limited to 0–65535 and defaults to 0.
    ''' </summary>
    Public Class TunnelProtocol
        Dim mEnabled As Boolean
        Dim mName As String = String.Empty
        Dim mAddress As String = String.Empty
        Dim mPort As UShort = 0

        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal Value As Boolean)
                mEnabled = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return mAddress
            End Get
            Set(ByVal Value As String)
                mAddress = Value
            End Set
        End Property

        Public Property Port() As UShort
            Get
                Return mPort
            End Get
            Set(ByVal Value As UShort)
                mPort = Value
            End Set
        End Property

    End Class
#End Region

#Region " Enum "
    ''' <summary>
    ''' Every enum here sets its integer values explicitly, so adding or reordering members does not
    ''' change existing values.
    ''' </summary>
    Private Enum CPUType As Integer
        ZBRIDGE = 0
        ZLWS = 1
        ZTWS02 = 2
        ZTWS01 = 3
        ZTOPPLC = 4
    End Enum

    Public Enum EnumVarTWS As Integer
        LogFileSize = 0
        FtpLogFileSize = 1
        WebLogFileSize = 2
        SampleTimeFrameToStore = 3
        BufferSize = 4
        FileSize = 5
        TimeZone = 6
        RequestTimeout = 7
        RequestNtry = 8
        FtpLogFlags = 9
        WebLogFlags = 10
        SampleTimeVarsIni = 11
    End Enum

    Private Enum HardwareType As Integer
        TWS = 0
        RTU = 1
    End Enum

    Public Enum ModeHWSerialTWS As Integer
        HalfDuplex = 0
        FullDuplex = 1
    End Enum

    Private Enum RTUType As Integer
        Full = 0
        Light = 1
    End Enum

    Public Enum TipoIndiceNA As Integer
        PLC = 0
        IO = 1
        Flash = 2
    End Enum
#End Region

End Class
