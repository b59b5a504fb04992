' Builds, as plain text, the configuration files that the device and ISaGRAF read: the dco and dlo
' variable lists, PLC.INI, VARS.INI, OPC.INI, TWS.INI, and the drv and cnx files. Each property
' rebuilds its text on every read by walking the TWS's own variables, then every module in Moduli,
' then ModuloRTU1 on both RTU targets and ModuloRTU2 on Z_RTU_FULL only. The same counter
' variables (pos, and the block number s) are handed from one call to the next, so numbering
' carries on across modules. Where the TWS variables are walked in default order, they are sorted
' back to standard order afterwards, so callers keep seeing that order.
Imports ZNET.Variabili

''' <summary>
''' The files of the older configurator's TWS that its file viewers (frmFileINI, frmFileINI2) show: TWS.INI,
''' PLC.INI, VARS.INI, OPC.INI and the ISaGRAF drv/cnx/dco/dlo files, moved from 014's TWS.
''' </summary>
Partial Public Class TWS

#Region " File INI "
    ''' <summary>
    ''' Fixed declarations come ahead of the variables, and PLCType is written as 1 on either RTU
    ''' target and 0 otherwise. Variables with an empty Nome are left out, both the TWS's own and
    ''' every module's.
    ''' </summary>
    Public ReadOnly Property dco() As String
        Get
            Dim k As Integer
            Dim m As Moduli.Modulo
            dco = String.Empty
            dco &= "#A[1]%+C0000%kk%%F0%0%COSTANTE CONVERSIONE DATI DA FILE <<_ZNET_>>" & vbCrLf
            dco &= "=0.001" & vbCrLf
            dco &= "#A[1]%+X26EC%Refresh_All%%I0%0%Reinizializza valori da File se =1 <<_ZNET_>>" & vbCrLf
            dco &= "#A[1]%+X26EE%Refresh_Allarm%%I0%0%Reinizializza valori da File se =1 <<_ZNET_>>" & vbCrLf
            dco &= "#A[1]%+X0000%PLCType%%I0%0%Tipo PLC <<_ZNET_>>" & vbCrLf
            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                dco &= "=1" & vbCrLf
            Else
                dco &= "=0" & vbCrLf
            End If

            For k = 0 To Variables.Count - 1
                If Not String.IsNullOrEmpty(Variables(k).Nome) Then dco &= Variables(k).dco
            Next

            For Each m In Moduli
                For k = 0 To m.Variables.Count - 1
                    If Not String.IsNullOrEmpty(m.Variables(k).Nome) Then dco &= m.Variables(k).dco
                Next
            Next

            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                m = ModuloRTU1
                For k = 0 To m.Variables.Count - 1
                    If Not String.IsNullOrEmpty(m.Variables(k).Nome) Then dco &= m.Variables(k).dco
                Next
                If Me.Target = TargetType.Z_RTU_FULL Then
                    m = ModuloRTU2
                    For k = 0 To m.Variables.Count - 1
                        If Not String.IsNullOrEmpty(m.Variables(k).Nome) Then dco &= m.Variables(k).dco
                    Next
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike dco, module variables and bits are added whatever their name; only the TWS's own
    ''' variables need a Nome. All module variables come before all module bits, and the RTU modules
    ''' contribute bits only.
    ''' </summary>
    Public ReadOnly Property dlo() As String
        Get
            Dim k As Integer
            Dim m As Moduli.Modulo
            dlo = String.Empty

            For k = 0 To Variables.Count - 1
                If Not String.IsNullOrEmpty(Variables(k).Nome) Then dlo &= Variables(k).dlo
            Next

            For Each m In Moduli
                For k = 0 To m.Variables.Count - 1
                    dlo &= m.Variables(k).dlo
                Next
            Next

            For Each m In Moduli
                For k = 0 To m.Bits.Count - 1
                    dlo &= m.Bits(k).dlo
                Next
            Next

            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                m = ModuloRTU1
                For k = 0 To m.Bits.Count - 1
                    dlo &= m.Bits(k).dlo
                Next
                If Me.Target = TargetType.Z_RTU_FULL Then
                    m = ModuloRTU2
                    For k = 0 To m.Bits.Count - 1
                        dlo &= m.Bits(k).dlo
                    Next
                End If
            End If
        End Get
    End Property


    ''' <summary>
    ''' Returns an empty string for a port that does not exist. Port 3's Mode is fixed by target (0
    ''' on RTU, 3 otherwise), while every other port writes its own Mode.
    ''' </summary>
    Private Function serialToPLCINI(ByVal ser As SerialTWS, ByVal i As Integer) As String
        Dim s As String
        If Not ser.Exist Then Return String.Empty
        If i = 3 Then
            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                s = "Mode" & i & "=0" & vbCrLf
            Else
                s = "Mode" & i & "=3" & vbCrLf
            End If
        Else
            s = "Mode" & i & "=" & ser.Mode & vbCrLf
        End If
        ' AndAlso binds tighter than OrElse, so full parameters go out for any port with a task,
        ' or for the PPP port on a non-RTU target. For example, a free port 2 used by PPP gets its
        ' baud rate on a TWS target, but only its Mode line on an RTU.
        If ser.Task <> SerialTask.Libera OrElse PPP.PortaSeriale = i AndAlso Me.Target <> TargetType.Z_RTU_FULL AndAlso Me.Target <> TargetType.Z_RTU_LIGHT Then
            s &= "Channel" & i & "=-1" & vbCrLf
            s &= "Baud_Rate" & i & "=" & ser.BaudRate & vbCrLf
            s &= "Parity" & i & "=" & ser.ParityToString & vbCrLf
            s &= "Length" & i & "=" & ser.Length & vbCrLf
            s &= "Stop" & i & "=" & ser.StopBit & vbCrLf
            ' The older serial ports are always half duplex.
            s &= "Half_Duplex" & i & "=Y" & vbCrLf & vbCrLf
        Else
            s &= vbCrLf
        End If
        Return s
    End Function

    ''' <summary>
    ''' Sections follow a fixed order: ICU and IIC, optional syslog, UARTs, modem redirection,
    ''' tunnel and DNS (RTU or TWS0x only), ISaGRAF addresses, sockets, the IEC870 part, protocols,
    ''' and finally the communication blocks.
    ''' </summary>
    Public ReadOnly Property PLCINI() As String
        Get
            Dim k, n, s As Integer
            Dim tmp As String
            Dim buffer As String

            buffer = "#ICU section" & vbCrLf
            buffer &= "Node=0" & vbCrLf
            buffer &= "ProjectCode=22" & vbCrLf & vbCrLf
            buffer &= "#initialize IIC frequency" & vbCrLf
            buffer &= "IICfreq=" & IICFreq & vbCrLf & vbCrLf

            If Opzioni.IsSyslog Then
                buffer &= "# Syslog server declaration (redirect console to syslog)" & vbCrLf
                buffer &= "Syslog=" & Opzioni.SyslogAddress & vbCrLf & vbCrLf
            End If

            buffer &= "#Uart parameter section (starting from 0)" & vbCrLf
            ' Every UART the TWS has is visited (from 0); a port that does not exist adds nothing.
            For k = 0 To Serials.Count - 1
                buffer &= serialToPLCINI(Serials(k), k)
            Next
            If PPP.Abilitazione Then
                buffer &= "#MODEM redirection" & vbCrLf
                ' On RTU targets the modem always goes through serial 3, whatever PPP.PortaSeriale
                ' holds.
                If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                    buffer &= "ModemSerial=3" & vbCrLf & vbCrLf
                Else
                    buffer &= "ModemSerial=" & PPP.PortaSeriale & vbCrLf & vbCrLf
                End If
            End If
            If Me.IsRTU OrElse Me.IsTWS0x Then
                If Me.TunnelEnabled Then
                    buffer &= "#ITTP Gateway" & vbCrLf
                    buffer &= "ITTP_GTW_panelname=" & Me.TunnelName & vbCrLf
                    buffer &= "ITTP_GTW_centralserver=" & Me.TunnelAddress & vbCrLf
                    buffer &= "ITTP_GTW_dedicatedport=" & Me.TunnelPort & vbCrLf
                    buffer &= "ITTP_GTW_TimeoutWaitingPing_s=" & Me.TunnelTimeoutWaitingPing & vbCrLf & vbCrLf

                    ' Only enabled tunnel protocols are written, numbered from 0 with no gaps. The
                    ' blank line closing the group appears only when at least one was written.
                    Dim cntProto As Integer = 0
                    For Each t In TunnelProtocols
                        If t.Enabled Then
                            buffer &= "ITTP_GTW_proto" & cntProto & "=" & t.Name & "," & t.Address & ":" & t.Port.ToString & vbCrLf
                            cntProto += 1
                        End If
                    Next

                    If cntProto > 0 Then
                        buffer &= vbCrLf
                    End If
                End If
                If Me.TunnelDNS1Enabled Then
                    buffer &= "#DNS Config" & vbCrLf
                    buffer &= "DNS_server1=" & Me.TunnelDNS1 & vbCrLf
                    ' DNS_server2 is written only together with an enabled DNS_server1.
                    If Me.TunnelDNS2Enabled Then
                        buffer &= "DNS_server2=" & Me.TunnelDNS2 & vbCrLf & vbCrLf
                    Else
                        buffer &= vbCrLf
                    End If
                End If
            End If
            buffer &= "#ISaGRAF addresses" & vbCrLf
            buffer &= "ZTWSaddress=" & SlaveAddressTCP & vbCrLf
            buffer &= "SlaveAddress=" & SlaveAddress & vbCrLf & vbCrLf

            ' Socket lines go into tmp while n counts them, so that NumberOfSockets can come
            ' before the list. Socket 1 is always TCP on port 1100, followed by each enabled
            ' Modbus TCP server, then each slave Modbus serial as an S socket naming its UART
            ' index. With servers 1 and 3 enabled and UART 2 as slave, server 1 is socket 2,
            ' server 3 is socket 3, the UART is socket 4, and NumberOfSockets=4.
            n = 1
            tmp = ""

            buffer &= "#Socket parameter section (starting from 1)" & vbCrLf
            tmp &= "TypeSocket1=T" & vbCrLf
            tmp &= "PortSocket1=1100" & vbCrLf & vbCrLf

            If mEnableModbusTCP1 Then
                n += 1
                tmp &= "TypeSocket" & n & "=T" & vbCrLf
                tmp &= "PortSocket" & n & "=" & mModbusTCPPort1.ToString & vbCrLf
                ' A disconnect timeout is written only when it is positive; a value of 0 or less
                ' leaves the key out.
                If mTimeoutModbusTCP1 > 0 Then
                    tmp &= "DisconnectTimeoutSocket" & n & "=" & mTimeoutModbusTCP1.ToString & vbCrLf
                End If
                tmp &= vbCrLf
            End If
            If mEnableModbusTCP2 Then
                n += 1
                tmp &= "TypeSocket" & n & "=T" & vbCrLf
                tmp &= "PortSocket" & n & "=" & mModbusTCPPort2.ToString & vbCrLf
                If mTimeoutModbusTCP2 > 0 Then
                    tmp &= "DisconnectTimeoutSocket" & n & "=" & mTimeoutModbusTCP2.ToString & vbCrLf
                End If
                tmp &= vbCrLf
            End If
            If mEnableModbusTCP3 Then
                n += 1
                tmp &= "TypeSocket" & n & "=T" & vbCrLf
                tmp &= "PortSocket" & n & "=" & mModbusTCPPort3.ToString & vbCrLf
                If mTimeoutModbusTCP3 > 0 Then
                    tmp &= "DisconnectTimeoutSocket" & n & "=" & mTimeoutModbusTCP3.ToString & vbCrLf
                End If
                tmp &= vbCrLf
            End If

            For k = 0 To Serials.Count - 1
                If Serials(k).Task = SerialTask.SlaveModbus Then
                    n += 1
                    tmp &= "TypeSocket" & n & "=S" & vbCrLf
                    tmp &= "PortSocket" & n & "=" & k & vbCrLf & vbCrLf
                End If
            Next
            buffer &= "NumberOfSockets=" & n & vbCrLf & tmp

            ' Integrazione dati IEC870
            buffer &= mIEC870.PLCIni

            buffer &= "#Protocol parameter section (starting from 1)" & vbCrLf

            ' Protocols are counted the same way: one per master Modbus serial with its slave
            ' range and timing, plus an IIC protocol on RTU targets. The count is then put in
            ' front of the list.
            n = 0
            tmp = ""
            For k = 0 To Serials.Count - 1
                If Serials(k).Task = SerialTask.MasterModbus Then
                    n += 1
                    tmp &= sezSerial & n & "=" & k & vbCrLf
                    tmp &= "FirstSlave" & n & "=" & Serials(k).FirstSlave & vbCrLf
                    tmp &= "LastSlave" & n & "=" & Serials(k).LastSlave & vbCrLf
                    tmp &= "Delay" & n & "=" & Serials(k).Delay & vbCrLf
                    tmp &= "RequestTimeout" & n & "=" & Serials(k).RequestTimeout & vbCrLf
                    tmp &= "RequestNtry" & n & "=" & Serials(k).RequestNtry & vbCrLf & vbCrLf
                End If
            Next
            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                n += 1
                tmp &= sezSerial & n & "=IIC" & vbCrLf
                tmp &= "RequestNtry" & n & "=1" & vbCrLf & vbCrLf
            End If
            tmp = "NumberOfProtocols=" & n & vbCrLf & vbCrLf & tmp
            buffer &= tmp

            buffer &= "#communication blocks (starting from 0)" & vbCrLf

            ' s is never assigned before this point, so as an Integer it starts at 0.
            ' calcoloPLCINI takes it ByRef and advances it once per block, and the same s then
            ' goes to each module's PLCINI.
            calcoloPLCINI(buffer, s)
            For k = 0 To NumeroModuli - 1
                Moduli(k).PLCINI(buffer, s)
            Next

            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                ModuloRTU1.PLCINI(buffer, s)
                If Me.Target = TargetType.Z_RTU_FULL Then
                    ModuloRTU2.PLCINI(buffer, s)
                End If
            End If

            Return buffer
        End Get
    End Property

    Public ReadOnly Property VARSINI() As String
        Get
            Dim k As Integer
            ' The count comes first, then each entry of Variabili with its index and the same
            ' mVarTWS(11) value.
            VARSINI = "Variables=" & Variabili.Count & vbCrLf & vbCrLf

            For k = 0 To Variabili.Count - 1
                VARSINI &= Variabili(k).ToVARSINI(k, mVarTWS(11))
            Next
        End Get
    End Property

    Public ReadOnly Property OPCINI() As String
        Get
            Dim pos As Integer = 0
            OPCINI = String.Empty

            ' The same pos is handed to every OPCINI call in turn: variables, modules, then the
            ' OPC-flagged Variabili entries. The TWS variables are listed in default order, then
            ' put back into standard order before the modules.
            Variables.SortDefault()

            For Each v As ZNET.Variabili.Variable In Variables
                OPCINI &= v.OPCINI(pos)
            Next

            Variables.SortStd()

            For Each m As Moduli.Modulo In Moduli
                OPCINI &= m.OPCINI(pos)
            Next
            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                OPCINI &= ModuloRTU1.OPCINI(pos)
                If Me.Target = TargetType.Z_RTU_FULL Then
                    OPCINI &= ModuloRTU2.OPCINI(pos)
                End If
            End If
            For Each v As ZNET.Variabili.Variabile In Variabili
                If v.IsOPC Then
                    OPCINI &= v.OPCINI(pos)
                End If
            Next

            ' The header is added only when pos ended above zero, and its Variables= count is that
            ' final pos.
            If pos > 0 Then
                Dim s As String = "Dispositivo=" & Opzioni.NomeProgetto & vbCrLf
                If PPP.Abilitazione Then
                    s &= "IndirizzoIP=" & PPP.Indirizzo & vbCrLf
                Else
                    s &= "IndirizzoIP=" & mIndirizzoTCP & vbCrLf
                End If
                ' CInt(True) is -1 in Visual Basic, so Abs turns an enabled PPP into 1 and a
                ' disabled one into 0.
                s &= "PPP=" & System.Math.Abs(CInt(PPP.Abilitazione)) & vbCrLf & vbCrLf
                s &= "Variables=" & pos & vbCrLf & vbCrLf
                OPCINI = s & OPCINI
            End If

        End Get
    End Property

    ''' <summary>
    ''' Writes one key=value line per TWS parameter constant, taking the value from VarTWS at the
    ''' same index; names starting with "Request" (case-sensitive) are skipped. ProfilerFlags is
    ''' always appended last.
    ''' </summary>
    Public ReadOnly Property TWSINI() As String
        Get
            Dim n As Integer
            Dim key As String
            TWSINI = String.Empty
            For n = 0 To Config.Costante.TWS.Parametro.Length - 1
                key = Config.Costante.TWS.Parametro(n).Nome
                If Not key.StartsWith("Request") Then
                    TWSINI &= Config.Costante.TWS.Parametro(n).Nome & "=" & VarTWS(n) & vbCrLf
                End If
            Next

            TWSINI &= "ProfilerFlags=" & Me.ProfilerFlags.ToString & vbCrLf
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

            For Each mod_ As ZNET.Moduli.Modulo In Me.Moduli
                str &= mod_.drv(pos)
            Next
            'aggiunto qui per l'ordinamento delle variabili lettura
            If str.Length > 0 Then
                Return str & "@END" & vbCrLf
            Else
                Return str
            End If


        End Get
    End Property

    Public ReadOnly Property cnx() As String
        Get
            Dim Str As String = ""
            Dim Pos As Integer = 0

            If (Me.Target = TWS.TargetType.Z_RTU_FULL OrElse Me.Target = TWS.TargetType.Z_RTU_LIGHT) Then
                Str &= Me.ModuloRTU1.cnx(Pos)
                If (Me.Target = TWS.TargetType.Z_RTU_FULL) Then
                    Str &= Me.ModuloRTU2.cnx(Pos)
                End If
            End If

            For Each modulo As ZNET.Moduli.Modulo In Me.Moduli
                Str &= modulo.cnx(Pos)
            Next

            If Str.Length > 0 Then
                Str = "@AGEC0" & vbCrLf & Str & "@ENDAGEC0" & vbCrLf
            End If

            Return Str
        End Get
    End Property

    ''' <summary>
    ''' Appends one BlockBase/BlockLength/BlockSamplingRate group per block, in three passes: the
    ''' TWS's own public variables, then public module variables flagged for PLC.INI and ISaGRAF,
    ''' then enabled public module bits. In each pass a block starts at an item and absorbs the
    ''' items after it while its span stays within BLOCCO_MAX. BlockNum advances per block and stays
    ''' advanced for the caller, and every block is sampled at ScanRate.
    ''' </summary>
    Private Sub calcoloPLCINI(ByRef str As String, ByRef BlockNum As Integer)
        Dim i As Integer, j As Integer, k As Integer, l As Integer
        Dim var As Variabili.Variable, var2 As Variabili.Variable
        Dim pointer As Integer
        Dim numreg As Integer

        Dim blocklen As Integer

        Me.Variables.SortDefault()

        pointer = 0
        i = pointer
        ' i is moved forward inside the loop when a block absorbs later variables, and the i += 1
        ' at the end then starts the next block right after them.
        Do While i <= Me.Variables.Count - 1
            var = Me.Variables(i)
            If var.IsPublic Then
                str &= vbCrLf & "BlockBase" & BlockNum & "=Z0" & var.TipoIndirizzoToPLCINI & vbCrLf
                numreg = var.NumeroRegistri
                For j = i + 1 To Me.Variables.Count - 1
                    var2 = Me.Variables(j)
                    ' A change of register type or data type always ends the block, leaving i on
                    ' the last absorbed variable.
                    If var2.TipoRegistro <> var.TipoRegistro Or var2.TipoDato <> var.TipoDato Then
                        Exit For
                    End If
                    ' Non-public variables in between neither end the block nor count toward it. k
                    ' is the register span up to var2, times var2's register count. For example,
                    ' public variables at registers 10 and 14, each of 2 registers, give
                    ' k=(14-10+1)*2=10, so BlockLength is 20. A k outside 1 to BLOCCO_MAX closes
                    ' the block at j-1, so j opens the next one.
                    If var2.IsPublic Then
                        k = ((var2.NumRegistro - var.NumRegistro) + 1) * var2.NumeroRegistri
                        If Not (k <= 0 OrElse k > BLOCCO_MAX) Then
                            numreg = k
                            i = j
                        Else
                            i = j - 1
                            Exit For
                        End If
                    End If
                Next
                ' la  seguente riga serve nel caso in cui inserisca le variabili in modo tale da generare delle sovrapposizioni...
                str &= "BlockLength" & BlockNum & "=" & (numreg * 2).ToString & vbCrLf
                str &= "BlockSamplingRate" & BlockNum & "=" & ScanRate & vbCrLf

                BlockNum += 1
            End If
            i += 1
        Loop

        Me.Variables.SortStd()

        Dim VarCom As New Variables

        For i = 0 To Me.NumeroModuli - 1
            For j = 0 To Me.Moduli(i).Variables.Count - 1
                var = Me.Moduli(i).Variables(j)
                If var.IsPlcINI AndAlso var.IsIsaGraf AndAlso var.IsPublic Then VarCom.Add(var)
            Next
        Next
        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            For j = 0 To Me.ModuloRTU1.Variables.Count - 1
                var = Me.ModuloRTU1.Variables(j)
                If var.IsPlcINI AndAlso var.IsIsaGraf AndAlso var.IsPublic Then VarCom.Add(var)
            Next
            If Me.Target = TargetType.Z_RTU_FULL Then
                For j = 0 To Me.ModuloRTU2.Variables.Count - 1
                    var = Me.ModuloRTU2.Variables(j)
                    If var.IsPlcINI AndAlso var.IsIsaGraf AndAlso var.IsPublic Then VarCom.Add(var)
                Next
            End If
        End If

        VarCom.SortPLCINI2()

        ' The For counter i is changed inside the loop, which Visual Basic allows; the next
        ' iteration then continues after the last absorbed variable.
        For i = 0 To VarCom.Count - 1
            var = VarCom(i)
            If var.IsPublic Then
                ' The base is the network address padded to four digits, so 37 gives Z0HREG40037.
                ' Each address counts as two registers, so addresses 37 and 40 give a span of
                ' (40-37+1)*2=8 and a BlockLength of 16.
                str &= vbCrLf & "BlockBase" & BlockNum & "=Z0HREG4" & var.NetworkAddress.ToString.PadLeft(4, "0"c) & vbCrLf
                numreg = 2
                For j = i + 1 To VarCom.Count - 1
                    var2 = VarCom(j)
                    If var2.TipoRegistro <> var.TipoRegistro Or var2.TipoDato <> var.TipoDato Then
                        Exit For
                    End If
                    If var2.IsPublic Then
                        k = ((var2.NetworkAddress - var.NetworkAddress) + 1) * 2
                        ' Unlike the first pass, there is no lower bound here, only the BLOCCO_MAX
                        ' limit.
                        If k <= BLOCCO_MAX Then
                            numreg = k
                            i = j
                        Else
                            i = j - 1
                            Exit For
                        End If
                    End If
                Next
                ' la  seguente riga serve nel caso in cui inserisca le variabili in modo tale da generare delle sovrapposizioni...
                str &= "BlockLength" & BlockNum & "=" & (numreg * 2).ToString & vbCrLf
                str &= "BlockSamplingRate" & BlockNum & "=" & ScanRate & vbCrLf

                BlockNum += 1
            End If
        Next
        VarCom.Clear()

        'Strutture Bit

        Dim VarBit As Variabili.VariableBit
        Dim VarBitIni As New VariablesBit
        Dim VarBit2 As Variabili.VariableBit

        For i = 0 To Me.NumeroModuli - 1
            For j = 0 To Me.Moduli(i).Bits.Count - 1
                VarBit = Me.Moduli(i).Bits(j)
                If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBitIni.Add(VarBit)
            Next
        Next
        If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
            For j = 0 To Me.ModuloRTU1.Bits.Count - 1
                VarBit = Me.ModuloRTU1.Bits(j)
                If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBitIni.Add(VarBit)
            Next
            If Me.Target = TargetType.Z_RTU_FULL Then
                For j = 0 To Me.ModuloRTU2.Bits.Count - 1
                    VarBit = Me.ModuloRTU2.Bits(j)
                    If VarBit.Enabled AndAlso VarBit.IsPublic Then VarBitIni.Add(VarBit)
                Next
            End If
        End If

        VarBitIni.SortPLCINI()

        ' Bits are grouped by network address alone; no type check ends a block in this pass.
        For i = 0 To VarBitIni.Count - 1
            VarBit = VarBitIni(i)

            str &= vbCrLf & "BlockBase" & BlockNum & "=Z0HREG4" & VarBit.NetworkAddress.ToString.PadLeft(4, "0"c) & vbCrLf
            numreg = 2
            For j = i + 1 To VarBitIni.Count - 1
                VarBit2 = VarBitIni(j)
                l = ((VarBit2.NetworkAddress - VarBit.NetworkAddress) + 1) * 2
                If l <= BLOCCO_MAX Then
                    numreg = l
                    i = j
                Else
                    i = j - 1
                    Exit For
                End If
            Next
            ' la  seguente riga serve nel caso in cui inserisca le variabili in modo tale da generare delle sovrapposizioni...
            str &= "BlockLength" & BlockNum & "=" & (numreg * 2).ToString & vbCrLf
            str &= "BlockSamplingRate" & BlockNum & "=" & ScanRate & vbCrLf

            BlockNum += 1
        Next
        VarBitIni.Clear()

    End Sub

    ''' <summary>
    ''' True on either RTU target; the FULL-or-LIGHT tests elsewhere in this class check the same
    ''' condition inline.
    ''' </summary>
    Public ReadOnly Property IsRTU() As Boolean
        Get
            Return mTarget = TWS.TargetType.Z_RTU_FULL OrElse mTarget = TWS.TargetType.Z_RTU_LIGHT
        End Get
    End Property
#End Region

End Class
