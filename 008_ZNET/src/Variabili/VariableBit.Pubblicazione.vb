' Holds the bit's publishing state in plain backing fields that the properties read and write
' unchanged. IsMovicon's setter also raises the OPC flag. IsDLO is computed from the owning
' Variabile and the bit itself, so it has no field. The dlo and OPCINI text builders read these
' values.
Namespace Variabili
    ''' <summary>
    ''' Publishing flags of the older configurator's bit variables (Movicon, OPC read group, network
    ''' address, public) and IsDLO, used by its alarm and variable screens.
    ''' </summary>
    Partial Public Class VariableBit

        Private mIsPublic As Boolean
        Private mGruppoOPC As Integer
        Private mNetworkAddress As Integer
        Private mIsMovicon As Boolean

        Public Property IsMovicon() As Boolean
            Get
                Return mIsMovicon
            End Get
            Set(ByVal Value As Boolean)
                ' Turning Movicon on also sets mIsOPC, so OPCINI exports the bit once it is
                ' enabled and public. Turning Movicon off leaves mIsOPC as it was.
                If Value = True Then
                    mIsOPC = True
                End If
                mIsMovicon = Value
            End Set
        End Property

        Public Property GruppoLetturaOPC() As Integer
            Get
                Return mGruppoOPC
            End Get
            Set(ByVal Value As Integer)
                mGruppoOPC = Value
            End Set
        End Property

        Public Property NetworkAddress() As Integer
            Get
                Return mNetworkAddress
            End Get
            Set(ByVal Value As Integer)
                ' Stored without checks. dlo writes it as hex and OPCINI as decimal, each padded
                ' to four digits, so 300 becomes "012C" in one and "0300" in the other.
                mNetworkAddress = Value
            End Set
        End Property

        Public Property IsPublic() As Boolean
            Get
                Return mIsPublic
            End Get
            Set(ByVal Value As Boolean)
                mIsPublic = Value
            End Set
        End Property

        Public ReadOnly Property IsDLO() As Boolean
            Get
                ' All five checks must hold. An empty name on either the owning Variabile or this
                ' bit gives False, and dlo then returns an empty string.
                Return Me.Variabile.IsIsaGraf AndAlso _
                Me.Variabile.IsPlcINI AndAlso _
                Not String.IsNullOrEmpty(Me.Variabile.Nome) AndAlso _
                Me.Enabled AndAlso _
                Not String.IsNullOrEmpty(Me.Nome)
            End Get
        End Property

    End Class
End Namespace
