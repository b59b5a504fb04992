Partial Public Class TWS


#Region " CmdSMS "
    Partial Public Class CmdSMS

        ''' <summary>
        ''' Returns one localized message for each configured name that matches neither a word
        ''' variable nor a bit variable. Empty names are skipped, and nothing is checked when the
        ''' matching enable flag is off, so an empty list does not mean every slot was filled.
        ''' </summary>
        Public Function CheckNomiVariabili() As ArrayList
            Dim mRes As New ArrayList

            Dim s As String
            Dim sTmp As String
            Dim i As Integer

            If mAbilitazioneCmd Then
                ' Command slots run from 0 to 15, so mVariabili needs at least 16 entries, none of
                ' them Nothing. The message numbers the slot from 1, while Update_V writes it to
                ' the script from 0.
                For i = 0 To 15
                    sTmp = mVariabili(i)
                    If sTmp.Length > 0 Then
                        If mParent.GetVariabileFromName(sTmp) Is Nothing AndAlso _
                            mParent.GetVariabileBitFromName(sTmp) Is Nothing Then
                            s = TestiNs.TestiLoc.Common.ErrorComandiSMSFormat(i + 1, sTmp)
                            mRes.Add(s)
                        End If
                    End If
                Next
            End If

            If mAbilitazioneStati Then
                ' Three status sets with four names each. The message carries the set number (1 to
                ' 3), not the field, so all four fields of one set report the same number.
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
        ''' Settings file text. Each value goes on the line after its own header.
        ''' </summary>
        Public Function FileCNF() As String
            Dim sRet As String = "--- GET SMS ---" & vbNewLine

            sRet &= "--  ABILITAZIONE RICEZIONE SMS--" & vbNewLine
            ' CInt(True) is -1 in VB, so Abs turns True into 1 and False into 0.
            sRet &= Math.Abs(CInt(Abilitazione)) & vbNewLine

            sRet &= "-- TEMPO SEPARAZIONE RICHIESTE MODEM --" & vbNewLine
            ' Written multiplied by 1000, so 5 becomes 5000. Values above 2147483 overflow
            ' Integer.
            sRet &= (mIntervalloRichieste * 1000) & vbNewLine

            Dim i As Integer
            ' Exactly five phone numbers are written, so mNumeriTelefonici needs at least five
            ' entries.
            For i = 0 To 4
                sRet &= "-- NUM RICEZ " & (i + 1) & " --" & vbNewLine
                sRet &= mNumeriTelefonici(i) & vbNewLine
            Next

            sRet &= "-- CODICE --" & vbNewLine
            sRet &= mCodice & vbNewLine

            For i = 0 To 15
                sRet &= "-- CMD " & (i + 1) & " --" & vbNewLine
                sRet &= mCmd(i) & vbNewLine
            Next

            sRet &= "-- CENTRO SERVIZI --" & vbNewLine
            sRet &= CentroServiziSMS & vbNewLine

            ' This header is followed by an empty value line.
            sRet &= "-- XXXXXX --" & vbNewLine & vbNewLine

            sRet &= "-- NOME IMPIANTO --" & vbNewLine
            sRet &= NomeImpianto & vbNewLine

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

            ' Headers number the sets 1 to 3, while StatiSMS is indexed 0 to 2.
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
        ''' Control-logic script text. It always opens with the #combinatory line and closes with
        ''' UPDATE_V:=TRUE, even when both features are disabled.
        ''' </summary>
        Public Function Update_V() As String
            Dim sRet As String = "#combinatory" & vbNewLine
            Dim oVar As ZNET.Variabili.Variable
            Dim oVarBit As ZNET.Variabili.VariableBit

            If AbilitazioneCmd Then
                For i As Integer = 0 To 15
                    If mVariabili(i).Length > 0 Then
                        ' Example: slot 3 with variable PUMP gives "IF Bit(3,ABILITA) THEN PUMP:=
                        ' Bit(3,INPUT) ;END_IF;". The bit index is the zero-based slot.
                        sRet = sRet & "IF Bit(" & i & ",ABILITA) THEN " & mVariabili(i) & ":= Bit(" & i & ",INPUT) ;END_IF;" & vbNewLine
                    End If
                Next
            End If

            If AbilitazioneStati Then
                For i As Integer = 0 To 2
                    With StatiSMS(i)
                        ' The target name is SETA, then the set number from 1, then the field
                        ' number. The second set's first analog is SETA21. A name that is not a
                        ' word variable is skipped here with no line and no error.
                        If .VarAna1.Length > 0 Then
                            oVar = mParent.GetVariabileFromName(.VarAna1)
                            If Not oVar Is Nothing Then
                                ' Non-Float word variables are wrapped in REAL(), so every SETA
                                ' target gets a real value.
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.Float Then
                                    sRet = sRet & "SETA" & i + 1 & "1:=" & .VarAna1 & ";" & vbNewLine
                                Else
                                    sRet = sRet & "SETA" & i + 1 & "1:=REAL(" & .VarAna1 & ");" & vbNewLine
                                End If
                            End If
                        End If
                        If .VarAna2.Length > 0 Then
                            oVar = mParent.GetVariabileFromName(.VarAna2)
                            If Not oVar Is Nothing Then
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.Float Then
                                    sRet = sRet & "SETA" & i + 1 & "2:=" & .VarAna2 & ";" & vbNewLine
                                Else
                                    sRet = sRet & "SETA" & i + 1 & "2:=REAL(" & .VarAna2 & ");" & vbNewLine
                                End If
                            End If
                        End If
                        ' A digital field accepts either a bit variable or a word variable whose
                        ' TipoDato is Bit. Any other word type writes nothing.
                        If .VarBool1.Length > 0 Then
                            oVarBit = mParent.GetVariabileBitFromName(.VarBool1)
                            If Not oVarBit Is Nothing Then
                                sRet = sRet & "SETD" & i + 1 & "1:=" & .VarBool1 & ";" & vbNewLine
                            End If
                            oVar = mParent.GetVariabileFromName(.VarBool1)
                            If Not oVar Is Nothing Then
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.Bit Then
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
                                If oVar.TipoDato = ZNET.Variabili.TipiDatoVar.Bit Then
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

#Region " Classe SecretsPPP "
    ''' <summary>
    ''' PPP credentials and address. Every field starts as an empty string, never Nothing.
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
    ''' Tunnel endpoint. The name and address start empty, and the port starts at 0. UShort limits
    ''' the port to 0..65535.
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

    ''' <summary>
    ''' Member values equal the number of data bits.
    ''' </summary>
    Public Enum LengthSerialTWS As Integer
        DataBit_7 = 7
        DataBit_8 = 8
    End Enum

    Public Enum ModeHWSerialTWS As Integer
        HalfDuplex = 0
        FullDuplex = 1
    End Enum

    Public Enum ModeSerialTWS As Integer
        RS232 = 0
        RS485 = 1
    End Enum

    Public Enum ParitySerialTWS As Integer
        None = 0
        Even = 1
        Odd = 2
    End Enum

    Private Enum RTUType As Integer
        Full = 0
        Light = 1
    End Enum

    Public Enum ReadResults As Integer
        OK = 0
        Cancel = 1
        Exception = 2
        Errors = 3
    End Enum

    Public Enum SerialTask As Integer
        Libera = 0
        MasterModbus = 1
        SlaveModbus = 2
    End Enum

    ''' <summary>
    ''' Member values equal the number of stop bits.
    ''' </summary>
    Public Enum StopBitSerialTWS As Integer
        StopBit_1 = 1
        StopBit_2 = 2
    End Enum

    Public Enum TargetType As Integer
        Z_BRIDGE = 0
        Z_LWS = 1
        Z_TWS03 = 2
        Z_RTU_LIGHT = 3
        Z_RTU_FULL = 4
        Z_TWS_64 = 5
    End Enum

    Public Enum TipoIndiceNA As Integer
        PLC = 0
        IO = 1
        Flash = 2
    End Enum
#End Region

End Class
