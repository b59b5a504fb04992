' Builds a protocol configuration data set and saves it as an XML file. Each Add method appends
' one row to the protocol table, with a space-separated key=value string that the method assembles
' itself. AddModbusRTU uses the current row count both to choose the new row's id and to pick
' which modules belong to the serial port. That makes the order of calls matter.
Imports System.Text
Imports System.Xml

Namespace TWS5
Partial Public Class protocols
    Inherits DataSet

    Partial Class protocolDataTable
    End Class

    Public Sub WriteToFile(ByVal folderPath As String)
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.OmitXmlDeclaration = True
        settings.Indent = True
        settings.Encoding = Encoding.UTF8

        ' folderPath is joined to the file name with no separator, so it must already end with
        ' one.
        Dim stream = IO.File.Create(folderPath & "protocols.xml")
        Dim writer = XmlWriter.Create(stream, settings)
        WriteXml(writer)
        writer.Close()
        stream.Close()
    End Sub

    Public Sub AddCodesys()
        Dim cfg = "CfgVer=1 Timeout=10000 "
        protocol.AddprotocolRow("prot1", "CDSI", String.Empty, cfg, True, False, 120000, False, 3, String.Empty, True, "iPLC CODESYS")
    End Sub

    Public Sub AddModbusTCPServer(ByVal modbusID As Integer, ByVal port As Integer)
        Dim cfg = "CfgVer=1 modbusID=" & modbusID & " port=" & port & " useGateway=true gatewayDll=UniGateway.dll gatewayName=UniGateway gatewayCfg=UniGateway.cfg model=1 "

        protocol.AddprotocolRow("prot2", "MODR", "MODR", cfg, True, False, 120000, False, 3, String.Empty, True, "Modbus TCP Server")
    End Sub

    Public Sub AddModbusRTU(ByVal tws As TWS, ByVal serial As TWS.SerialTWS)
        If (serial.Task = TWS.SerialTask.MasterModbus) Then
            Dim s = String.Empty
            Select Case serial.Mode
                Case TWS.ModeSerialTWS.RS232 : s = "RS-232"
                ' Every mode other than RS232 is written as RS-485.
                Case Else : s = "RS-485"
            End Select

            ' The port is numbered from one, so serial.Number 0 gives uart=com1.
            Dim cfg = "CfgVer=1 defNodeId=-1 timeout=" & serial.RequestTimeout & " delay=" & serial.Delay & " repeat=" & serial.RequestNtry & " maxOptLen=250 maxBitOptLen=2000 presetFunction=16 forceFunction=15 txMode=RTU uart=com" & serial.Number + 1 & " baudrate=" & serial.BaudRate & " parity=" & serial.Parity.ToString.ToLower & " bits=" & serial.Length & " stopbits=" & serial.StopBit & " mode=" & s & " model=1 "

            With tws
                For Each m As Moduli.Modulo In .Moduli
                    ' This relies on the two fixed rows, prot1 and prot2, already being in the
                    ' table. With them present, the first RTU call sees Count 2 and takes modules
                    ' on port 0. The next call sees Count 3 and takes port 1.
                    If (m.GetSerialPort = protocol.Count - 2) Then
                        Dim node = "Node" & m.Indirizzo & "::"
                        ' Each module adds per-node limits to the string. For example, BloccoMax
                        ' 10 gives maxOptLen=20 and maxBitOptLen=160.
                        Dim s1 = node & "defNodeId=" & m.Indirizzo & " " & node & "maxOptLen=" & m.BloccoMax * 2 & " " & node & "maxBitOptLen=" & m.BloccoMax * 16 & " "
                        cfg &= s1
                    End If
                Next
            End With

            ' With three rows already in the table, this row is named prot4.
            protocol.AddprotocolRow("prot" & (protocol.Count + 1), "MRTU", "MRTU", cfg, True, False, 90000, False, 3, String.Empty, True, "Modbus RTU")
        End If
    End Sub

End Class
End Namespace
