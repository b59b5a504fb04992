Imports Landador.Configurazione
Imports ZNET.Variabili

Namespace S7

    ''' <summary>
    ''' A Siemens S7 PLC the project exchanges data areas with: address, rack/slot and timeouts of
    ''' the connection, and its data areas. Saved in the project section under keys with the
    ''' connection index as suffix (TWS writes the count as S7ConnectionNumber).
    ''' </summary>
    Public Class S7_Connection

#Region "Costanti"
        ''' <summary>
        ''' Each key gets the connection index appended, so connection 2 is stored under "S7Name2",
        ''' "S7IpAddress2" and so on in the same section.
        ''' </summary>
        Private Const chName As String = "S7Name"
        Private Const chIpAddress As String = "S7IpAddress"
        Private Const chRack As String = "S7Rack"
        Private Const chSlot As String = "S7Slot"
        Private Const chReadTimeout As String = "S7ReadTimeout"
        Private Const chWriteTimeout As String = "S7WriteTimeout"
        Private Const chDataAreaNumber As String = "S7DataAreaNumber"
#End Region

#Region "Membri"
        ''' <summary>
        ''' Passed on to every S7_DataArea that ReadFromIni creates, so the areas' variable
        ''' collections are built with the same TWS as the connection.
        ''' </summary>
        Private mTWS As TWS
        Private mName As String = String.Empty
        Private mIpAddress As String = String.Empty
        Private mRack As Integer = 0
        ''' <summary>
        ''' These field defaults match the fallbacks in ReadFromIni: a new connection and one read
        ''' from a file with the keys missing end up with the same values.
        ''' </summary>
        Private mSlot As Integer = 2
        Private mReadTimeout As Integer = 5000
        Private mWriteTimeout As Integer = 5000
        ''' <summary>
        ''' DataAreas hands out this same list, so callers add and remove areas on it directly.
        ''' ReadFromIni clears and refills it rather than replacing it, so a reference taken earlier
        ''' sees the reloaded areas.
        ''' </summary>
        Private mDataAreas As New List(Of S7_DataArea)
#End Region

#Region "Costruttore"
        Public Sub New(ByVal t As TWS)
            mTWS = t
        End Sub
#End Region

#Region "Proprieta'"
        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        Public Property IpAddress() As String
            Get
                Return mIpAddress
            End Get
            Set(ByVal value As String)
                mIpAddress = value
            End Set
        End Property

        Public Property Rack() As Integer
            Get
                Return mRack
            End Get
            Set(ByVal value As Integer)
                mRack = value
            End Set
        End Property

        Public Property Slot() As Integer
            Get
                Return mSlot
            End Get
            Set(ByVal value As Integer)
                mSlot = value
            End Set
        End Property

        ''' <summary>Read timeout in milliseconds.</summary>
        Public Property ReadTimeout() As Integer
            Get
                Return mReadTimeout
            End Get
            Set(ByVal value As Integer)
                mReadTimeout = value
            End Set
        End Property

        ''' <summary>Write timeout in milliseconds.</summary>
        Public Property WriteTimeout() As Integer
            Get
                Return mWriteTimeout
            End Get
            Set(ByVal value As Integer)
                mWriteTimeout = value
            End Set
        End Property

        Public ReadOnly Property DataAreas() As List(Of S7_DataArea)
            Get
                Return mDataAreas
            End Get
        End Property

        Public ReadOnly Property TWS() As TWS
            Get
                Return mTWS
            End Get
        End Property
#End Region

#Region "Metodi"
        ''' <summary>The first variable of any data area with this name, or Nothing.</summary>
        Public Function GetVariabileFromName(ByVal nome As String) As Variable
            ' Areas are searched in list order and the search stops at the first match, so a name
            ' present in two areas resolves to the variable of the earlier area.
            For Each da As S7_DataArea In mDataAreas
                Dim v As Variable = da.Variables.GetVariabileFromName(nome)
                If v IsNot Nothing Then Return v
            Next
            Return Nothing
        End Function

        ''' <summary>Writes the connection and its data areas in the current section; index is the connection's position.</summary>
        Public Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
            ' No section is selected here: the keys land in whatever section the caller has set on
            ' ini before the call.
            ini.ScriviChiave(chName & index, mName)
            ini.ScriviChiave(chIpAddress & index, mIpAddress)
            ini.ScriviChiave(chRack & index, mRack)
            ini.ScriviChiave(chSlot & index, mSlot)
            ini.ScriviChiave(chReadTimeout & index, mReadTimeout)
            ini.ScriviChiave(chWriteTimeout & index, mWriteTimeout)
            ' The count is stored so that ReadFromIni knows how many areas to rebuild. It must
            ' equal the number of areas written by the loop below.
            ini.ScriviChiave(chDataAreaNumber & index, mDataAreas.Count)
            For j As Integer = 0 To mDataAreas.Count - 1
                ' The area suffix joins connection index and area position: connection 1, area 0
                ' gives "1_0", so its keys read "S7AreaName1_0" and do not clash with the areas of
                ' other connections.
                mDataAreas(j).WriteToIni(ini, index & "_" & j)
            Next
        End Sub

        ''' <summary>Reads what WriteToIni wrote; the data areas are rebuilt.</summary>
        Public Sub ReadFromIni(ByVal ini As INI, ByVal index As Integer)
            mName = ini.LeggiChiave(chName & index, String.Empty)
            mIpAddress = ini.LeggiChiave(chIpAddress & index, String.Empty)
            mRack = ini.LeggiChiave(chRack & index, 0)
            mSlot = ini.LeggiChiave(chSlot & index, 2)
            mReadTimeout = ini.LeggiChiave(chReadTimeout & index, 5000)
            mWriteTimeout = ini.LeggiChiave(chWriteTimeout & index, 5000)
            ' Clearing first means that reading the same connection twice does not append
            ' duplicate areas.
            mDataAreas.Clear()
            ' A missing or zero count gives an upper bound of -1, so no area is created.
            For j As Integer = 0 To ini.LeggiChiave(chDataAreaNumber & index, 0) - 1
                Dim da As New S7_DataArea(mTWS)
                ' The back-reference lets the area's FullName prefix the connection name.
                da.Connection = Me
                da.ReadFromIni(ini, index & "_" & j)
                mDataAreas.Add(da)
            Next
        End Sub

        Public Overrides Function ToString() As String
            ' An unnamed connection displays as an empty string.
            Return mName
        End Function
#End Region

    End Class

End Namespace
