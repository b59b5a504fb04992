Imports Config.File
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports Landador.Utility.Controlli
Imports System.Math
Imports Config
Imports ZNET.Driver
Imports ZNET.Variabili


Partial Public Class TWS
#Region "Costanti"

#End Region

#Region "Variabili"


#End Region

#Region "Methods"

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
            ' PLCType is 1 for either RTU target and 0 for all others.
            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                dco &= "=1" & vbCrLf
            Else
                dco &= "=0" & vbCrLf
            End If

            For k = 0 To Variables.Count - 1
                ' Unnamed variables are left out of the dco text.
                If Not String.IsNullOrEmpty(Variables(k).Nome) Then dco &= Variables(k).dco
            Next

            For Each m In Moduli
                For k = 0 To m.Variables.Count - 1
                    If Not String.IsNullOrEmpty(m.Variables(k).Nome) Then dco &= m.Variables(k).dco
                Next
            Next

            ' Z_RTU_LIGHT adds only ModuloRTU1, while Z_RTU_FULL adds both RTU modules. These must
            ' be set for those targets.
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

            ' Only the bits of the RTU modules go into dlo, not their variables.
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

    Function CalcolaOccupazione() As Double
        For i As Integer = 0 To NumeroModuli - 1
            ' Every module's load is worked out at the baud rate of serial port 1.
            CalcolaOccupazione += (Moduli(i).CalcolaOccupazione _
            (Serials(1).BaudRate))
        Next
    End Function

    Private Function serialToPLCINI(ByVal ser As SerialTWS, ByVal i As Integer) As String
        Dim s As String
        If Not ser.Exist Then Return String.Empty
        ' Port 3 ignores ser.Mode. It is written as 0 on the RTU targets, which also force
        ' ModemSerial=3, and as 3 on all others.
        If i = 3 Then
            If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                s = "Mode" & i & "=0" & vbCrLf
            Else
                s = "Mode" & i & "=3" & vbCrLf
            End If
        Else
            s = "Mode" & i & "=" & ser.Mode & vbCrLf
        End If
        ' AndAlso binds tighter than OrElse, so a port gets its line settings when it has a task,
        ' or when it is the PPP port on a target other than Z_RTU_FULL or Z_RTU_LIGHT. A free port
        ' that carries the modem on those targets still needs its baud rate and framing.
        If ser.Task <> SerialTask.Libera OrElse PPP.PortaSeriale = i AndAlso Me.Target <> TargetType.Z_RTU_FULL AndAlso Me.Target <> TargetType.Z_RTU_LIGHT Then
            s &= "Channel" & i & "=-1" & vbCrLf
            s &= "Baud_Rate" & i & "=" & ser.BaudRate & vbCrLf
            s &= "Parity" & i & "=" & ser.ParityToString & vbCrLf
            s &= "Length" & i & "=" & ser.Length & vbCrLf
            s &= "Stop" & i & "=" & ser.StopBit & vbCrLf
            s &= "Half_Duplex" & i & "=" & ser.ModeHWToString & vbCrLf & vbCrLf
        Else
            s &= vbCrLf
        End If
        Return s
    End Function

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
            ' The four UARTs 0 to 3 are always visited. A port that does not exist adds nothing.
            For k = 0 To 3
                buffer &= serialToPLCINI(Serials(k), k)
            Next
            If PPP.Abilitazione Then
                buffer &= "#MODEM redirection" & vbCrLf
                If Me.Target = TargetType.Z_RTU_FULL OrElse Me.Target = TargetType.Z_RTU_LIGHT Then
                    ' RTU targets always send the modem through UART 3, whatever PortaSeriale
                    ' holds.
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

                    Dim cntProto As Integer = 0
                    ' Only enabled protocols are numbered, so the indices have no gaps. If entries
                    ' 0 and 2 are enabled, they are written as proto0 and proto1.
                    For Each t In TunnelProtocols
                        If t.Enabled Then
                            buffer &= "ITTP_GTW_proto" & cntProto & "=" & t.Name & "," & t.Address & ":" & t.Port.ToString & vbCrLf
                            cntProto += 1
                        End If
                    Next

                    ' A blank line follows only when at least one proto line was written.
                    If cntProto > 0 Then
                        buffer &= vbCrLf
                    End If
                End If
                If Me.TunnelDNS1Enabled Then
                    buffer &= "#DNS Config" & vbCrLf
                    buffer &= "DNS_server1=" & Me.TunnelDNS1 & vbCrLf
                    ' DNS2 is checked only when DNS1 is enabled, so a second server alone is never
                    ' written.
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

            n = 1
            tmp = ""

            buffer &= "#Socket parameter section (starting from 1)" & vbCrLf
            tmp &= "TypeSocket1=T" & vbCrLf
            tmp &= "PortSocket1=1100" & vbCrLf & vbCrLf

            If mEnableModbusTCP1 Then
                n += 1
                tmp &= "TypeSocket" & n & "=T" & vbCrLf
                tmp &= "PortSocket" & n & "=" & mModbusTCPPort1.ToString & vbCrLf
                ' A disconnect timeout of zero or less writes no key.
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

            For k = 0 To 3
                ' A Modbus slave serial becomes an S socket whose port is the UART index 0 to 3.
                If Serials(k).Task = SerialTask.SlaveModbus Then
                    n += 1
                    tmp &= "TypeSocket" & n & "=S" & vbCrLf
                    tmp &= "PortSocket" & n & "=" & k & vbCrLf & vbCrLf
                End If
            Next
            ' The count is only known after the socket blocks are built, so it is written ahead of
            ' them. Socket 1 on port 1100 is always present, so n starts at 1. With ModbusTCP1 and
            ' ModbusTCP2 enabled and serial 2 as Modbus slave, n is 4.
            buffer &= "NumberOfSockets=" & n & vbCrLf & tmp

            ' Integrazione dati IEC870
            buffer &= mIEC870.PLCIni

            buffer &= "#Protocol parameter section (starting from 1)" & vbCrLf

            n = 0
            tmp = ""
            For k = 0 To 3
                ' Master serials are numbered from 1 in port order, and their UART index is the
                ' value of Serial<n>.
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
            ' The protocol count is put in front for the same reason. On RTU targets the IIC bus
            ' is always the last protocol, with one retry.
            tmp = "NumberOfProtocols=" & n & vbCrLf & vbCrLf & tmp
            buffer &= tmp

            buffer &= "#communication blocks (starting from 0)" & vbCrLf

            ' The same s is handed to the fixed block, then each module, then the RTU modules, in
            ' this order. Changing the order changes the order of the communication blocks in the
            ' file.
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

            ' The OPC list is built from the sorted order, and SortStd restores the standard order
            ' afterwards. Anything that throws in between leaves Variables in the OPC order.
            Variables.Sort()

            ' pos goes through variables, modules, RTU modules and Variabili in this order.
            ' Reordering these loops renumbers the OPC items.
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

            ' The header with the item count is added only when at least one item was written.
            ' With no items the result is an empty string.
            If pos > 0 Then
                Dim s As String = "Dispositivo=" & Opzioni.NomeProgetto & vbCrLf
                If PPP.Abilitazione Then
                    s &= "IndirizzoIP=" & PPP.Indirizzo & vbCrLf
                Else
                    s &= "IndirizzoIP=" & mIndirizzoTCP & vbCrLf
                End If
                ' CInt(True) is -1 in Visual Basic, so Abs turns the flag into 1 or 0.
                s &= "PPP=" & System.Math.Abs(CInt(PPP.Abilitazione)) & vbCrLf & vbCrLf
                s &= "Variables=" & pos & vbCrLf & vbCrLf
                OPCINI = s & OPCINI
            End If

        End Get
    End Property

    Public ReadOnly Property TWSINI() As String
        Get
            Dim n As Integer
            Dim key As String
            TWSINI = String.Empty
            For n = 0 To Config.Costante.TWS.Parametro.Length - 1
                key = Config.Costante.TWS.Parametro(n).Nome
                ' Parameters whose names start with "Request" are left out. VarTWS is indexed in
                ' step with Parametro, so it needs at least as many entries.
                If Not key.StartsWith("Request") Then
                    TWSINI &= Config.Costante.TWS.Parametro(n).Nome & "=" & VarTWS(n) & vbCrLf
                End If
            Next

            TWSINI &= "ProfilerFlags=" & Me.ProfilerFlags.ToString & vbCrLf
        End Get
    End Property

    Public ReadOnly Property OPC_IO_INI() As OPCServerData
        Get
            Dim inST As New ConnData
            Dim includedIOBOards As Boolean
            With inST
                .Name = Opzioni.NomeProgetto
                Select Case TipoProgetto
                    Case Config.TipiProgetto.TWS_MTCP
                        .ConnType = ZNET.Driver.TipiConnessione.ConnTCP
                        If PPP.Abilitazione Then
                            .RemoteHost = PPP.Indirizzo
                        Else
                            .RemoteHost = IndirizzoTCP
                        End If
                        .RemotePort = ModbusTCPPort1
                        includedIOBOards = True
                    Case Config.TipiProgetto.TWS_MSER
                        .ConnType = ZNET.Driver.TipiConnessione.ConnCOM
                        .BaudRate = ParametriPsMaster.BaudRate
                        .Port = ParametriPsMaster.Porta
                        includedIOBOards = False
                    ' Only TWS_MTCP and TWS_MSER projects have an OPC I/O configuration. Callers
                    ' get Nothing for any other project type.
                    Case Else
                        Return Nothing
                End Select
            End With

            Dim cpu As New DevData

            If includedIOBOards Then
                Dim n As Integer = 0
                With cpu
                    .Name = "CPU"
                    .Address = SlaveAddressTCP
                    .MaxByteData = 4
                End With
                ' This uses the same sorted order as OPCINI, so both lists agree. SortStd below
                ' restores the standard order.
                Variables.Sort()
                For Each v As ZNET.Variabili.Variable In Variables
                    If v.IsOPC AndAlso (v.TipoDato = ZNET.Variabili.TipiDatoVar.Long OrElse v.TipoDato = ZNET.Variabili.TipiDatoVar.Bit) Then
                        Dim varST As New VarData
                        With varST
                            .Name = v.Nome
                            .Description = v.Descrizione
                            ' The OPC address is one above NetworkAddress, so NetworkAddress 0
                            ' becomes item address 1.
                            .Address = v.NetworkAddress + 1
                            If v.TipoDato = ZNET.Variabili.TipiDatoVar.Long Then
                                .DataType = 2
                                .Type = 4
                            Else
                                .DataType = 0
                                .Type = 0
                            End If
                        End With
                        cpu.Variables.Add(varST)
                    End If
                Next
                Variables.SortStd()

                If Me.Target = TargetType.Z_RTU_LIGHT OrElse Me.Target = TargetType.Z_RTU_FULL Then
                    mModuloRTU1.OPCINIioRTU(cpu)
                    If Me.Target = TargetType.Z_RTU_FULL Then
                        mModuloRTU2.OPCINIioRTU(cpu)
                    End If
                End If
                If cpu.Variables.Count > 0 Then
                    inST.Devices.Add(cpu)
                End If
            End If

            For Each m As ZNET.Moduli.Modulo In Moduli
                ' cpu is passed even for serial projects, where it has no name or address. The
                ' second argument is True only in that case.
                Dim dispST As DevData = m.OPCINIio(cpu, Not includedIOBOards)
                If dispST.Variables.Count > 0 Then
                    inST.Devices.Add(dispST)
                End If
            Next

            OPC_IO_INI = New OPCServerData
            ' When no device has variables, the result has an empty connection list rather than
            ' Nothing.
            If inST.Devices.Count > 0 Then
                OPC_IO_INI.ConnectionData.Add(inST)
            End If
        End Get
    End Property

#End Region
End Class
