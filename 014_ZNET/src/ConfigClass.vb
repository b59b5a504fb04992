' Holds connection settings as a four-level tree: an OPCServerData owns ConnData connections, each
' connection owns DevData devices, and each device owns VarData variables. Each level creates its
' child list in its constructor and exposes it only through a read-only property. A new object
' therefore never has Nothing there, and callers fill the list in place instead of replacing it.
Imports System.Xml.Serialization
Imports Landador.Configurazione

Public Class OPCServerData
    Inherits UserSettingsBase
    Private mConnectionData As List(Of ConnData)
    Public ReadOnly Property ConnectionData() As List(Of ConnData)
        Get
            Return mConnectionData
        End Get
    End Property

    Public Sub New()
        MyBase.New(False)
        mConnectionData = New List(Of ConnData)
    End Sub
End Class

Public Class ConnData
    Private mDevices As List(Of DevData)
    Public Name As String = String.Empty
    Public ConnType As Driver.TipiConnessione = Driver.TipiConnessione.ConnTCP
    ''' <summary>
    ''' Field initializers supply the defaults a new connection starts with. Serial fields
    ''' (BaudRate, Port) and network fields (RemoteHost, RemotePort) sit side by side whatever
    ''' ConnType is chosen.
    ''' </summary>
    Public RemotePort As Integer = 502
    Public RemoteHost As String = String.Empty
    Public BaudRate As Integer = 9600
    Public Port As Integer = 1
    Public ReadOnly Property Devices() As List(Of DevData)
        Get
            Return mDevices
        End Get
    End Property

    Public Sub New()
        mDevices = New List(Of DevData)
    End Sub
End Class

Public Class DevData
    Private mVariables As List(Of VarData)
    Public Name As String = String.Empty
    Public Address As Integer = -1
    Public MaxByteData As Integer = 4

    Public ReadOnly Property Variables() As List(Of VarData)
        Get
            Return mVariables
        End Get
    End Property

    Public Sub New()
        mVariables = New List(Of VarData)
    End Sub
End Class

Public Class VarData
    Public Name As String = String.Empty
    Public Type As Integer = 4
    Public Address As Integer = 0
    Public DataType As Integer
    Public Description As String = String.Empty
End Class
