' Keeps the project's data recorder, held in mDR, in step with the network settings. ReadDR
' restores the recorder from its project file and hands it to UpdateDR. With no file, it fills in
' a Modbus TCP or Modbus RTU connection according to the project type. UpdateDR re-applies the
' address, server and serial values, and copies each two-register channel's word order from its
' module.
Imports ZNET.Config

''' <summary>
''' The project's data recorder as the older main window handles it: the option that turns it on, and
''' its file, read or filled from the project's network settings.
''' </summary>
Partial Public Class TWS

#Region " Data recorder "

    Public Sub ReadDR()
        If System.IO.File.Exists(FileProgettoDR) Then
            mDR = ZNET.DataRec.DataRecorder.Restore(FileProgettoDR)
            UpdateDR()
        Else
            ' This branch does not go through UpdateDR, so channel SwapWord flags are not set
            ' here.
            With mDR
                .File = FileProgettoDR

                If TipoProgetto = TipiProgetto.ZNET Then
                    .Protocollo = ZNET.DataRec.ConnectionType.ModbusTCP
                    .TCPAddress = IndirizzoTCP
                    .TCPPort = ModbusTCPPort1
                    .ServerModbus = 1


                    ' Server 1 is the default; server 2 is used only when server 1 is off, and
                    ' server 3 only when servers 1 and 2 are both off. With all three off, the
                    ' recorder stays on server 1.
                    If EnableModbusTCP2 AndAlso Not EnableModbusTCP1 Then
                        .TCPPort = ModbusTCPPort2
                        .ServerModbus = 2
                    End If
                    If EnableModbusTCP3 AndAlso Not EnableModbusTCP1 AndAlso Not EnableModbusTCP2 Then
                        .TCPPort = ModbusTCPPort3
                        .ServerModbus = 3
                    End If
                Else
                    .Protocollo = ZNET.DataRec.ConnectionType.ModbusRTU
                    .Baudrate = Config.ParametriPsSlave.BaudRate
                    .Parity = parityStrToInt(Config.ParametriPsSlave.Parity)
                    .StopBits = Config.ParametriPsSlave.StopBit
                    .DataBits = Config.ParametriPsSlave.Lenght
                    .COMPort = Config.ParametriPsSlave.Porta
                End If
                ' The units of measure start empty: the language tables hold none, and frmUdM
                ' edits them.
            End With
        End If
    End Sub
    ''' <summary>
    ''' A TCP recorder keeps its server only while that server is enabled; otherwise it moves to the
    ''' first enabled server, or to server 1 when none is enabled. For example, ServerModbus 2 with
    ''' only server 3 enabled becomes server 3 on ModbusTCPPort3.
    ''' </summary>
    Public Sub UpdateDR()
        With mDR
            If .Protocollo = ZNET.DataRec.ConnectionType.ModbusTCP Then
                .TCPAddress = IndirizzoTCP
                If .ServerModbus = 1 AndAlso EnableModbusTCP1 Then
                    .TCPPort = ModbusTCPPort1
                ElseIf .ServerModbus = 2 AndAlso EnableModbusTCP2 Then
                    .TCPPort = ModbusTCPPort2
                ElseIf .ServerModbus = 3 AndAlso EnableModbusTCP3 Then
                    .TCPPort = ModbusTCPPort3
                Else
                    If EnableModbusTCP1 Then
                        .TCPPort = ModbusTCPPort1
                        .ServerModbus = 1
                    ElseIf EnableModbusTCP2 Then
                        .TCPPort = ModbusTCPPort2
                        .ServerModbus = 2
                    ElseIf EnableModbusTCP3 Then
                        .TCPPort = ModbusTCPPort3
                        .ServerModbus = 3
                    Else
                        .TCPPort = ModbusTCPPort1
                        .ServerModbus = 1
                    End If
                End If
            Else
                ' The serial values are copied from the slave port only when Baudrate is -1;
                ' COMPort is never touched here.
                If .Baudrate = -1 Then
                    .Baudrate = Config.ParametriPsSlave.BaudRate
                    .Parity = parityStrToInt(Config.ParametriPsSlave.Parity)
                    .StopBits = Config.ParametriPsSlave.StopBit
                    .DataBits = Config.ParametriPsSlave.Lenght
                End If
            End If
            'Swap word
            For Each drCh As ZNET.DataRec.DataRecDS.ChannelsRow In DR.Tabelle.Channels
                ' Only non-formula channels whose data type spans two registers, and whose module
                ' and variable numbers are non-negative, take SwapWord from the Inverted flag of
                ' the module at that index.
                If Not drCh.ISFormula AndAlso drCh.DataTypeRow.NumReg = 2 Then
                    If Not drCh.IsModuleNumberNull AndAlso drCh.ModuleNumber >= 0 AndAlso _
                    Not drCh.IsVariableNumberNull AndAlso drCh.VariableNumber >= 0 Then
                        Dim mod_Canale As ZNET.Moduli.Modulo = Moduli(drCh.ModuleNumber)
                        drCh.SwapWord = mod_Canale.Inverted
                    End If

                End If
            Next
        End With

    End Sub
    ''' <summary>
    ''' Letters other than N, E and O fall through the Select, so the function returns Integer's
    ''' default of 0, which is Parity.None.
    ''' </summary>
    Private Function parityStrToInt(ByVal parity As String) As Integer
        Select Case parity
            Case "N"
                Return IO.Ports.Parity.None
            Case "E"
                Return IO.Ports.Parity.Even
            Case "O"
                Return IO.Ports.Parity.Odd
        End Select
    End Function

    Partial Public Class OpzioniTWS
        Private Const chIsDataRecorder As String = "IsDataRecorder"
        Private mIsDataRecorder As Boolean

        Public Property IsDataRecorder() As Boolean
            Get
                Return mIsDataRecorder
            End Get
            Set(ByVal value As Boolean)
                mIsDataRecorder = value
            End Set
        End Property
    End Class

#End Region

End Class
