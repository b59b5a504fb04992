Imports Landador.Configurazione
Imports ZNET.Variabili

Namespace S7

    ''' <summary>
    ''' A data area (data block) of an S7 connection that the PLC reads and writes as a whole,
    ''' with the variables mapped on it.
    ''' </summary>
    Public Class S7_DataArea

#Region "Costanti"
        ''' <summary>
        ''' These keys get the suffix passed in by the connection, so suffix "1_0" stores the name
        ''' as "S7AreaName1_0".
        ''' </summary>
        Private Const chName As String = "S7AreaName"
        Private Const chSize As String = "S7AreaSize"
        Private Const chType As String = "S7AreaType"
        Private Const chDataBlockIndex As String = "S7AreaDataBlockIndex"
        Private Const chScanFrequency As String = "S7AreaScanFrequency"
#End Region

#Region "Membri"
        Private mName As String = String.Empty
        Private mSize As Integer = 0
        ''' <summary>
        ''' A missing type key in ReadFromIni gives the enum value 0 rather than this field default.
        ''' </summary>
        Private mType As DataAreaType = DataAreaType.DB
        Private mDataBlockIndex As Integer = 1
        Private mScanFrequency As Integer = 1000
        ''' <summary>
        ''' Set by the owning S7_Connection. While it is Nothing, FullName is the area name alone.
        ''' </summary>
        Private mConnection As S7_Connection
        Private mVariables As Variables
#End Region

#Region "Costruttore"
        Public Sub New(ByVal t As TWS)
            ' The variable collection is created as an S7 collection for this TWS and given a link
            ' back to this area.
            mVariables = New Variables(VariableType.S7, t)
            mVariables.DataArea = Me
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

        ''' <summary>Connection name and area name joined: the prefix of the PLC variables and files generated for the area.</summary>
        Public ReadOnly Property FullName() As String
            Get
                If mConnection Is Nothing Then Return mName
                ' A connection "PLC1" with an area "Dati" gives "PLC1_Dati". Renaming either one
                ' changes the prefix.
                Return mConnection.Name & "_" & mName
            End Get
        End Property

        ''' <summary>Size of the area in bytes.</summary>
        Public Property Size() As Integer
            Get
                Return mSize
            End Get
            Set(ByVal value As Integer)
                mSize = value
            End Set
        End Property

        Public Property Type() As DataAreaType
            Get
                Return mType
            End Get
            Set(ByVal value As DataAreaType)
                mType = value
            End Set
        End Property

        ''' <summary>Number of the data block (DB) on the PLC.</summary>
        Public Property DataBlockIndex() As Integer
            Get
                Return mDataBlockIndex
            End Get
            Set(ByVal value As Integer)
                mDataBlockIndex = value
            End Set
        End Property

        ''' <summary>Read period in milliseconds.</summary>
        Public Property ScanFrequency() As Integer
            Get
                Return mScanFrequency
            End Get
            Set(ByVal value As Integer)
                mScanFrequency = value
            End Set
        End Property

        Public Property Connection() As S7_Connection
            Get
                Return mConnection
            End Get
            Set(ByVal value As S7_Connection)
                mConnection = value
            End Set
        End Property

        Public ReadOnly Property Variables() As Variables
            Get
                Return mVariables
            End Get
        End Property
#End Region

#Region "Metodi"
        ''' <summary>Writes the area in the current section (suffix = connection_area index) and its variables in their own section.</summary>
        Public Sub WriteToIni(ByVal ini As INI, ByVal suffisso As String)
            ini.ScriviChiave(chName & suffisso, mName)
            ini.ScriviChiave(chSize & suffisso, mSize)
            ' The type is stored as its integer value, and ReadFromIni converts it back with
            ' CType.
            ini.ScriviChiave(chType & suffisso, CInt(mType))
            ini.ScriviChiave(chDataBlockIndex & suffisso, mDataBlockIndex)
            ini.ScriviChiave(chScanFrequency & suffisso, mScanFrequency)
            ' The variables go under "S7_" plus the suffix, for example "S7_1_0". ReadFromIni
            ' builds the same name, so the two places must change together.
            mVariables.WriteToIni(ini, "S7_" & suffisso)
        End Sub

        Public Sub ReadFromIni(ByVal ini As INI, ByVal suffisso As String)
            mName = ini.LeggiChiave(chName & suffisso, String.Empty)
            mSize = ini.LeggiChiave(chSize & suffisso, 0)
            ' CType does not check the integer against the enum, so a number with no matching
            ' member is kept as it is.
            mType = CType(ini.LeggiChiave(chType & suffisso, 0), DataAreaType)
            mDataBlockIndex = ini.LeggiChiave(chDataBlockIndex & suffisso, 1)
            mScanFrequency = ini.LeggiChiave(chScanFrequency & suffisso, 1000)
            mVariables.ReadFromIni(ini, "S7_" & suffisso)
            ' After loading, every variable has its parent set to this area's collection, so each
            ' one points to the collection that now holds it.
            For Each v As Variable In mVariables
                v.mParent = mVariables
            Next
        End Sub

        Public Overrides Function ToString() As String
            ' An unnamed area displays as an empty string.
            Return mName
        End Function
#End Region

    End Class

End Namespace
