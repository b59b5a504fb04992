' Computes a summed occupancy figure over the modules and builds the OPC server description of the
' project's I/O. The OPC_IO_INI getter picks the connection from the project type. For Modbus TCP
' projects only, it fills a CPU device with OPC variables and with the variables of the RTU
' modules. It then asks each module for its own device. Devices without variables are dropped, and
' the connection is added only when a device remains.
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

    ''' <summary>
    ''' Adds into the implicit function result, which starts at 0, so with no modules the result is
    ''' 0; every module uses the baud rate of Serials(1).
    ''' </summary>
    Function CalcolaOccupazione() As Double
        For i As Integer = 0 To NumeroModuli - 1
            CalcolaOccupazione += (Moduli(i).CalcolaOccupazione _
            (Serials(1).BaudRate))
        Next
    End Function

    Public ReadOnly Property OPC_IO_INI() As OPCServerData
        Get
            Dim inST As New ConnData
            Dim includedIOBOards As Boolean
            With inST
                .Name = Opzioni.NomeProgetto
                ' Only the two TWS project types produce data; any other type returns Nothing
                ' rather than an empty server object.
                Select Case TipoProgetto
                    Case Config.TipiProgetto.TWS_MTCP
                        .ConnType = ZNET.Driver.TipiConnessione.ConnTCP
                        ' When PPP is enabled, its address replaces the plain TCP address as the
                        ' remote host.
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
                        ' Serial projects leave the CPU device empty, but it is still created and
                        ' passed to every module below.
                        includedIOBOards = False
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
                ' The list is sorted while variables are added; SortStd afterwards restores the
                ' standard order, so the two calls stay paired.
                Variables.Sort()
                For Each v As ZNET.Variabili.Variable In Variables
                    If v.IsOPC AndAlso (v.TipoDato = ZNET.Variabili.TipiDatoVar.Long OrElse v.TipoDato = ZNET.Variabili.TipiDatoVar.Bit) Then
                        Dim varST As New VarData
                        With varST
                            .Name = v.Nome
                            .Description = v.Descrizione
                            ' The address is shifted by one, e.g. network address 0 becomes OPC
                            ' address 1.
                            .Address = v.NetworkAddress + 1
                            If v.TipoDato = ZNET.Variabili.TipiDatoVar.Long Then
                                ' Long maps to DataType 2 and Type 4, Bit to 0 and 0.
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
                ' Each module receives the shared CPU device and the negated flag, so serial
                ' projects pass True.
                Dim dispST As DevData = m.OPCINIio(cpu, Not includedIOBOards)
                If dispST.Variables.Count > 0 Then
                    inST.Devices.Add(dispST)
                End If
            Next

            OPC_IO_INI = New OPCServerData
            If inST.Devices.Count > 0 Then
                OPC_IO_INI.ConnectionData.Add(inST)
            End If
        End Get
    End Property

#End Region
End Class
