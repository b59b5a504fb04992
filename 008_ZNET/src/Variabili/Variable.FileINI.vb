' Builds the text that describes one variable in three export files: dco and dlo return its lines
' for the ISaGRAF dco and dlo files, and OPCINI returns a numbered block of OPC.INI keys. Each dco
' or dlo line is a run of fields separated by %, built from the variable's name, unit,
' description, retain and input flags and a four-digit hex address. dco and dlo return an empty
' string when the variable belongs in neither file, so a caller can join the results for many
' variables. The private helpers supply the ISaGRAF type code, the TWS register notation and the
' data length used by OPCINI.
Namespace Variabili

    ''' <summary>
    ''' Members of the older variable (014) that the older configurator's file viewers show through the TWS: its
    ''' lines of the ISaGRAF dco/dlo files and of OPC.INI.
    ''' </summary>
    Partial Public Class Variable

        ''' <summary>
        ''' restituisce la riga del file .dco
        ''' </summary>
        Public ReadOnly Property dco() As String
            Get

                Dim str As String = String.Empty


                ' A variable with no Modulo is a user variable, and only non-BOOL types produce a
                ' line here. BOOL user variables are written by dlo instead, so dco returns an
                ' empty string for them.
                If Me.Modulo Is Nothing Then
                    ' variabili Utente
                    'tipi che si possono riferire alla memoria IsaGraf/TWS
                    If Me.TipoDato <> TipiDatoVar.BOOL Then
                        ' Retain selects the %R marker instead of %+.
                        If Not Me.Retain Then
                            str = "#A[1]%+"
                        Else
                            str = "#A[1]%R"
                        End If
                        ' The address is the network address in hex, padded to four digits:
                        ' NetworkAddress 26 gives X001A.
                        str += "X" & Hex(Me.NetworkAddress).PadLeft(4, "0")
                        str = str + "%" + Me.Nome + "%%" + tipoDatoToIsagraf + "%0%" + Me.Descrizione + Res.CommonRes.ZNET_ID
                        Return str & vbCrLf
                    End If

                Else

                    'variabili do modulo
                    If Me.IsIsaGraf AndAlso Me.TipoRegistro > 1 Then
                        'tipi ISaGRAF/TWS variabili modulo
                        If Me.Scaled Then
                            'variabile non processata con formule lato modulo ma lato TWS
                            If Not Me.Modulo.Protocollo = Moduli.TipoProtocollo.IIC Then
                                str = "#A[1]%+"
                                If Me.IsInputIsaGraf Then
                                    str += "I"
                                Else
                                    str += "O"
                                End If
                                str += "0000"
                                'forzo il Null sul registro di indirizzo grezzo
                                str = str & "%" & Me.Nome & "_Row" & "%%" & Me.tipoDatoToIsagraf & "%0%" & Res.CommonRes.ZNET_ID & vbCrLf
                            End If
                            'ingegneristica allarmi
                            str = str & "#A[1]%+X" & Hex(Me.NetworkAddress).PadLeft(4, "0") & "%" & Me.Nome & "%" & Me.UdM & "%F0%0%" & _
                            Me.Descrizione & Res.CommonRes.ZNET_ID & vbCrLf
                            ' For an IIC module str is still empty at this point, so only the
                            ' engineering line is returned.
                            Return str
                        Else

                            str = "#A[1]%+"
                            'lato protocollo IIC è impossibile determinare se il modulo ha più impegni di memoria successivi all' indirizzo stabilito
                            If Me.Modulo.Protocollo = Moduli.TipoProtocollo.IIC Then
                                str += "X"
                            Else
                                If Me.IsInputIsaGraf Then
                                    str += "I"
                                Else
                                    str += "O"
                                End If
                            End If
                            str += Hex(Me.NetworkAddress).PadLeft(4, "0")
                            str = str + "%" + Me.Nome + "%" + Me.UdM + "%" + tipoDatoToIsagraf + "%0%" + Me.Descrizione + Res.CommonRes.ZNET_ID & vbCrLf
                            Return str
                        End If
                    End If

                End If
                ' Reached by BOOL user variables and by module variables that are not IsIsaGraf or
                ' have TipoRegistro of 1 or less.
                Return ""
            End Get
        End Property

        Public ReadOnly Property dlo() As String
            Get
                Dim str As String

                ' dlo takes the complement among user variables: only BOOL ones produce a line,
                ' and its unit and type fields are left empty.
                If Me.Modulo Is Nothing Then
                    ' variabili utente
                    'tipi che si possono riferire alla memoria IsaGraf/TWS
                    If Me.TipoDato = TipiDatoVar.BOOL Then
                        If Not Me.Retain Then
                            str = "#B[1]%+"
                        Else
                            str = "#B[1]%R"
                        End If
                        str += "X" & Hex(Me.NetworkAddress).PadLeft(4, "0")
                        str = str + "%" + Me.Nome + "%%%" + Me.Descrizione + Res.CommonRes.ZNET_ID
                        Return str & vbCrLf
                    End If
                Else
                    'variabili do modulo
                    If Me.IsIsaGraf And Me.TipoRegistro < 3 Then
                        ' Module variables need IsIsaGraf and TipoRegistro below 3. TipoRegistro 2
                        ' also passes the dco test, so such a variable appears in both files. The
                        ' address letter comes from IsInputIsaGraf, which is forced True for
                        ' TipoRegistro 1.
                        str = "#B[1]%+"

                        ' variabili modulo tipo Input Status, coil status
                        If Me.IsInputIsaGraf Then
                            str += "I"
                        Else
                            str += "O"
                        End If
                        str += Hex(Me.NetworkAddress).PadLeft(4, "0")
                        str = str + "%" + Me.Nome + "%%%" + Me.Descrizione + Res.CommonRes.ZNET_ID & vbCrLf
                        Return str
                    End If
                End If
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' If IsOPC is false, OPCINI returns an empty string and leaves i unchanged. Otherwise it
        ''' writes five keys suffixed with i, then a blank line, and increments i. A caller that
        ''' passes the same counter through every variable therefore gets consecutive indexes for
        ''' the OPC variables only.
        ''' </summary>
        Public Function OPCINI(ByRef i As Integer) As String
            Dim S As String = String.Empty
            If Me.IsOPC Then
                'verifico se il dato è pubblicato o è una memoria indiretta
                If Me.IsPublic OrElse Me.Scaled Then
                    ' Published or scaled variables are read as a 4-byte holding register at the
                    ' network address. The address is written in decimal padded to four digits,
                    ' unlike the hex used by dco and dlo: NetworkAddress 26 gives Z0HREG40026.
                    S = "Variable" & i & "=Z" & "0" & "HREG4" & CStr(NetworkAddress).PadLeft(4, "0") & vbCrLf
                    S = S & "NomeVar" & i & "=" & Me.Nome & vbCrLf
                    S = S & "DataLength" & i & "=" & "4" & vbCrLf
                    S = S & "Gruppo" & i & "=" & Me.GruppoLetturaOPC & vbCrLf
                    S = S & chDataType & i & "=" & TipoDatoToString() & vbCrLf
                Else

                    ' Other variables use their module register notation and the length from
                    ' dataLength.
                    S = "Variable" & i & "=" & notazioneTWS & vbCrLf
                    S = S & "NomeVar" & i & "=" & Me.Nome & vbCrLf
                    S = S & "DataLength" & i & "=" & Me.dataLength & vbCrLf
                    S = S & "Gruppo" & i & "=" & Me.GruppoLetturaOPC & vbCrLf
                    S = S & chDataType & i & "=" & TipoDatoToString() & vbCrLf
                End If
                S = S & vbCrLf
                i += 1
            End If
            Return S
        End Function

        ''' <summary>
        ''' A REAL variable gives "F0" and any other "I0".
        ''' </summary>
        Private ReadOnly Property tipoDatoToIsagraf() As String
            Get
                Select Case TipoDato
                    Case TipiDatoVar.REAL
                        Return "F0"
                    Case Else
                        Return "I0"
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The register kind comes from TipoRegistro: 0 gives OUTP, 1 INP1 and 3 IREG3. 4 gives IIC
        ''' for a non-Modbus module and HREG4 for a Modbus module or no module. Any other value
        ''' leaves the kind empty. For example, IndirizzoModulo 3, TipoRegistro 3 and NumRegistro 12
        ''' give Z3IREG30012.
        ''' </summary>
        Private ReadOnly Property notazioneTWS() As String
            Get
                Dim t_str As String = String.Empty
                Select Case TipoRegistro
                    Case 0
                        t_str = "OUTP"
                    Case 1
                        t_str = "INP1"
                    Case 4
                        If mModulo IsNot Nothing AndAlso mModulo.Protocollo <> Moduli.TipoProtocollo.Modbus Then
                            t_str = "IIC"
                        Else
                            t_str = "HREG4"
                        End If
                    Case 3
                        t_str = "IREG3"
                End Select
                Return "Z" & CStr(Me.IndirizzoModulo) & t_str & CStr(NumRegistro).PadLeft(4, "0")
            End Get
        End Property

        ''' <summary>
        ''' TipoRegistro 0 or 1 counts as one unit. Otherwise BOOL, DINT and REAL take 4 per array
        ''' element and any other type takes 2, so a DINT with 3 elements gives 12. An element count
        ''' of 0 gives 0.
        ''' </summary>
        Private ReadOnly Property dataLength() As Integer
            Get
                If mTipoRegistro = 0 Or mTipoRegistro = 1 Then
                    Return 1
                Else
                    Select Case mTipoDato
                        Case TipiDatoVar.BOOL, TipiDatoVar.DINT, TipiDatoVar.REAL, TipiDatoVar.DINT, TipiDatoVar.REAL
                            Return 4 * mElementiArray
                        Case Else
                            Return 2 * mElementiArray
                    End Select
                End If
            End Get
        End Property

        ''' <summary>
        ''' Code anywhere in the assembly can assign this field, while NotazionePerc exposes it
        ''' read-only. It stays empty until assigned.
        ''' </summary>
        Friend mNotazionePerc As String = String.Empty
        Public ReadOnly Property NotazionePerc() As String
            Get
                Return mNotazionePerc
            End Get
        End Property

    End Class

End Namespace
