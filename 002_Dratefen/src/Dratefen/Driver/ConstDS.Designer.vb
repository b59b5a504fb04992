Namespace Dratefen.Driver
'''<summary>
'''DataSet tipizzato delle costanti del driver che non si traducono (velocità della porta seriale).
'''Configuration.Load lo riempie dal testo XML delle costanti; le costanti tradotte (parità, tipo
'''di connessione...) stanno in LingueDS.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ConstDS")>  _
Partial Public Class ConstDS
    Inherits Global.System.Data.DataSet

    Private tableBaudrate As BaudrateDataTable

#Region "DataSet"

    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate() As BaudrateDataTable
        Get
            Return Me.tableBaudrate
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ConstDS = CType(MyBase.Clone,ConstDS)
        cln.InitVars
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableBaudrate = CType(MyBase.Tables("Baudrate"),BaudrateDataTable)
        If (Not (Me.tableBaudrate) Is Nothing) Then
            Me.tableBaudrate.InitVars
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ConstDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ConstDS.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = true
        Me.tableBaudrate = New BaudrateDataTable()
        MyBase.Tables.Add(Me.tableBaudrate)
    End Sub

#End Region

#Region "Baudrate"

    '''<summary>
    '''Velocità della porta seriale: ID (chiave) e Nome, il valore in baud come viene mostrato.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class BaudrateDataTable
        Inherits Global.System.Data.TypedTableBase(Of BaudrateRow)

        Private columnID As Global.System.Data.DataColumn

        Private columnNome As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Baudrate"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As BaudrateRow
            Get
                Return CType(Me.Rows(index),BaudrateRow)
            End Get
        End Property

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BaudrateDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnNome = MyBase.Columns("Nome")
        End Sub

        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ConstDSKey1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BaudrateRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BaudrateRow)
        End Function
    End Class

    '''<summary>
    '''Una velocità della porta seriale.
    '''</summary>
    Partial Public Class BaudrateRow
        Inherits Global.System.Data.DataRow

        Private tableBaudrate As BaudrateDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBaudrate = CType(Me.Table,BaudrateDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableBaudrate.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableBaudrate.IDColumn) = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                If Me.IsNull(Me.tableBaudrate.NomeColumn) Then Return String.Empty
                Return CType(Me(Me.tableBaudrate.NomeColumn),String)
            End Get
            Set
                Me(Me.tableBaudrate.NomeColumn) = value
            End Set
        End Property
    End Class

#End Region

End Class
End Namespace
