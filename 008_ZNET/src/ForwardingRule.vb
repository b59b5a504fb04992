''' <summary>
''' Holds one port-forwarding rule: protocol, external port, server IP address and internal port,
''' tied to a StratonProperties parent and a number. The rule is persisted in an INI section named
''' "ForwardingRule" followed by a number. ReadFromIni takes that number as a parameter, while
''' WriteToIni uses the Number given at construction. Both methods save the INI object's current
''' section and restore it afterwards.
''' </summary>
Public Class ForwardingRule

#Region " Classes "


#End Region

#Region " Variables "

    Private mParent As StratonProperties
    ''' <summary>
    ''' Fixed at construction and used only by WriteToIni to build the section name, so 3 gives
    ''' "ForwardingRule3".
    ''' </summary>
    Private mNumber As Integer

    Private mProtocol As ForwardingRuleProtocol
    Private mExternalPort As UInt16
    Private mServerIpAddress As String
    Private mInternalPort As UInt16

#End Region

#Region " Costants "

    Private Const sezForwardingRule As String = "ForwardingRule"
    Private Const chProtocol As String = "Protocol"
    Private Const chExternalPort As String = "ExternalPort"
    Private Const chServerIpAddress As String = "ServerIpAddress"
    Private Const chInternalPort As String = "InternalPort"

#End Region

#Region " Enums "

    ''' <summary>
    ''' These numeric values are what goes into the INI file. ReadFromIni uses 0 (TCP_UDP) as the
    ''' default when the key is missing.
    ''' </summary>
    Public Enum ForwardingRuleProtocol
        TCP_UDP = 0
        TCP = 1
        UDP = 2
    End Enum

#End Region

#Region " Properties "

    Public Property Protocol() As ForwardingRuleProtocol
        Get
            Return mProtocol
        End Get
        Set(ByVal value As ForwardingRuleProtocol)
            mProtocol = value
        End Set
    End Property

    Public Property ExternalPort() As UInt16
        Get
            Return mExternalPort
        End Get
        Set(ByVal value As UInt16)
            mExternalPort = value
        End Set
    End Property

    Public Property ServerIpAddress() As String
        Get
            Return mServerIpAddress
        End Get
        Set(ByVal value As String)
            mServerIpAddress = value
        End Set
    End Property

    Public Property InternalPort() As UInt16
        Get
            Return mInternalPort
        End Get
        Set(ByVal value As UInt16)
            mInternalPort = value
        End Set
    End Property

    Public ReadOnly Property Number() As Integer
        Get
            Return mNumber
        End Get
    End Property

    Public ReadOnly Property Parent() As StratonProperties
        Get
            Return mParent
        End Get
    End Property

#End Region

#Region " Construction & Destruction "


    ''' <summary>
    ''' Friend, so rules are created only inside this assembly, and the parent and number can't
    ''' change afterwards.
    ''' </summary>
    Friend Sub New(ByVal t As StratonProperties, ByVal num As Integer)

        mParent = t
        mNumber = num

    End Sub

#End Region


#Region " Metodi "

    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI, ByVal numPorta As Integer)
        ' When ini is Nothing the call does nothing and all fields keep their current values.
        If ini IsNot Nothing Then
            ' Saved so the section can be restored at the end and callers see the same current
            ' section afterwards.
            Dim sez As String = ini.Sezione

            ' Here the section comes from numPorta rather than mNumber, so numPorta 2 reads
            ' "ForwardingRule2".
            ini.Sezione = sezForwardingRule & numPorta

            ' Any exception while reading or converting the protocol falls back to TCP_UDP.
            Try
                mProtocol = CType(ini.LeggiChiave(chProtocol, 0), ForwardingRuleProtocol)
            Catch ex As Exception
                mProtocol = ForwardingRuleProtocol.TCP_UDP
            End Try


            ' A missing key gives 0. CUShort raises an OverflowException for values outside 0 to
            ' 65535, and nothing here catches it.
            mExternalPort = CUShort(ini.LeggiChiave(chExternalPort, 0))

            mServerIpAddress = ini.LeggiChiave(chServerIpAddress, String.Empty)

            mInternalPort = CUShort(ini.LeggiChiave(chInternalPort, 0))


            ini.Sezione = sez
        End If
    End Sub

    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI)
        If ini IsNot Nothing Then
            Dim sez As String = ini.Sezione

            ini.Sezione = sezForwardingRule & mNumber

            ' The enum and both ports are written as integers, matching the integer defaults
            ' ReadFromIni reads back.
            ini.ScriviChiave(chProtocol, CInt(mProtocol))

            ini.ScriviChiave(chExternalPort, CInt(mExternalPort))

            ini.ScriviChiave(chServerIpAddress, mServerIpAddress)

            ini.ScriviChiave(chInternalPort, CInt(mInternalPort))

            ini.Sezione = sez
        End If
    End Sub

#End Region

End Class
