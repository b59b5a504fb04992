''' <summary>
''' Typed DataSet of the S401 master's configuration (Moduli.S401.DataSetS401): reads, functions, writes and
''' display slots, and the input choice lists that S401.UpdateDataSet rebuilds from them. Written from its callers
''' (014's S401 module and the S401 screens) in the form of the typed-DataSet generator, with the members they use.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()>
Partial Public Class dsS401
    Inherits Global.System.Data.DataSet

    Private tableLetture As LettureDataTable
    Private tableFunzioni As FunzioniDataTable
    Private tableScritture As ScrittureDataTable
    Private tableView As ViewDataTable
    Private tableViewOrdine As ViewOrdineDataTable
    Private tableInputID As InputIDDataTable
    Private tableInputID1_Bool As InputID1_BoolDataTable
    Private tableInputID2_Bool As InputID2_BoolDataTable
    Private tableInputID3_Bool As InputID3_BoolDataTable
    Private tableInputID1_Int As InputID1_IntDataTable
    Private tableInputID2_Int As InputID2_IntDataTable
    Private tableInputID3_Int As InputID3_IntDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsS401"
        Me.tableLetture = New LettureDataTable()
        MyBase.Tables.Add(Me.tableLetture)
        Me.tableFunzioni = New FunzioniDataTable()
        MyBase.Tables.Add(Me.tableFunzioni)
        Me.tableScritture = New ScrittureDataTable()
        MyBase.Tables.Add(Me.tableScritture)
        Me.tableView = New ViewDataTable()
        MyBase.Tables.Add(Me.tableView)
        Me.tableViewOrdine = New ViewOrdineDataTable()
        MyBase.Tables.Add(Me.tableViewOrdine)
        Me.tableInputID = New InputIDDataTable()
        MyBase.Tables.Add(Me.tableInputID)
        Me.tableInputID1_Bool = New InputID1_BoolDataTable()
        MyBase.Tables.Add(Me.tableInputID1_Bool)
        Me.tableInputID2_Bool = New InputID2_BoolDataTable()
        MyBase.Tables.Add(Me.tableInputID2_Bool)
        Me.tableInputID3_Bool = New InputID3_BoolDataTable()
        MyBase.Tables.Add(Me.tableInputID3_Bool)
        Me.tableInputID1_Int = New InputID1_IntDataTable()
        MyBase.Tables.Add(Me.tableInputID1_Int)
        Me.tableInputID2_Int = New InputID2_IntDataTable()
        MyBase.Tables.Add(Me.tableInputID2_Int)
        Me.tableInputID3_Int = New InputID3_IntDataTable()
        MyBase.Tables.Add(Me.tableInputID3_Int)
    End Sub

    Public ReadOnly Property Letture() As LettureDataTable
        Get
            Return Me.tableLetture
        End Get
    End Property

    Public ReadOnly Property Funzioni() As FunzioniDataTable
        Get
            Return Me.tableFunzioni
        End Get
    End Property

    Public ReadOnly Property Scritture() As ScrittureDataTable
        Get
            Return Me.tableScritture
        End Get
    End Property

    Public ReadOnly Property View() As ViewDataTable
        Get
            Return Me.tableView
        End Get
    End Property

    Public ReadOnly Property ViewOrdine() As ViewOrdineDataTable
        Get
            Return Me.tableViewOrdine
        End Get
    End Property

    Public ReadOnly Property InputID() As InputIDDataTable
        Get
            Return Me.tableInputID
        End Get
    End Property

    Public ReadOnly Property InputID1_Bool() As InputID1_BoolDataTable
        Get
            Return Me.tableInputID1_Bool
        End Get
    End Property

    Public ReadOnly Property InputID2_Bool() As InputID2_BoolDataTable
        Get
            Return Me.tableInputID2_Bool
        End Get
    End Property

    Public ReadOnly Property InputID3_Bool() As InputID3_BoolDataTable
        Get
            Return Me.tableInputID3_Bool
        End Get
    End Property

    Public ReadOnly Property InputID1_Int() As InputID1_IntDataTable
        Get
            Return Me.tableInputID1_Int
        End Get
    End Property

    Public ReadOnly Property InputID2_Int() As InputID2_IntDataTable
        Get
            Return Me.tableInputID2_Int
        End Get
    End Property

    Public ReadOnly Property InputID3_Int() As InputID3_IntDataTable
        Get
            Return Me.tableInputID3_Int
        End Get
    End Property

    ''' <summary>
    ''' Reads of the master: one row per used read slot, in slot order.
    ''' </summary>
    Partial Public Class LettureDataTable
        Inherits Global.System.Data.TypedTableBase(Of LettureRow)

        Private columnSlaveAddress As Global.System.Data.DataColumn
        Private columnAddress As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnInputType As Global.System.Data.DataColumn
        Private columnIsMSWfirst As Global.System.Data.DataColumn
        Private columnIsScaleTypeInt32 As Global.System.Data.DataColumn
        Private columnIsOffsetTypeInt32 As Global.System.Data.DataColumn
        Private columnIsAverageEnabled As Global.System.Data.DataColumn
        Private columnOffsetFloat As Global.System.Data.DataColumn
        Private columnOffsetLong As Global.System.Data.DataColumn
        Private columnScaleFloat As Global.System.Data.DataColumn
        Private columnScaleLong As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnUdm As Global.System.Data.DataColumn

        Public Sub New()
            Me.New("Letture")
        End Sub

        Protected Sub New(ByVal nome As String)
            Me.TableName = nome
            Me.columnSlaveAddress = New Global.System.Data.DataColumn("SlaveAddress", GetType(Byte))
            Me.columnSlaveAddress.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnSlaveAddress)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(Integer))
            Me.columnAddress.DefaultValue = 0
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(Integer))
            Me.columnType.DefaultValue = 0
            MyBase.Columns.Add(Me.columnType)
            Me.columnInputType = New Global.System.Data.DataColumn("InputType", GetType(Integer))
            Me.columnInputType.DefaultValue = 0
            MyBase.Columns.Add(Me.columnInputType)
            Me.columnIsMSWfirst = New Global.System.Data.DataColumn("IsMSWfirst", GetType(Boolean))
            Me.columnIsMSWfirst.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsMSWfirst)
            Me.columnIsScaleTypeInt32 = New Global.System.Data.DataColumn("IsScaleTypeInt32", GetType(Boolean))
            Me.columnIsScaleTypeInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsScaleTypeInt32)
            Me.columnIsOffsetTypeInt32 = New Global.System.Data.DataColumn("IsOffsetTypeInt32", GetType(Boolean))
            Me.columnIsOffsetTypeInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsOffsetTypeInt32)
            Me.columnIsAverageEnabled = New Global.System.Data.DataColumn("IsAverageEnabled", GetType(Boolean))
            Me.columnIsAverageEnabled.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsAverageEnabled)
            Me.columnOffsetFloat = New Global.System.Data.DataColumn("OffsetFloat", GetType(Single))
            Me.columnOffsetFloat.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnOffsetFloat)
            Me.columnOffsetLong = New Global.System.Data.DataColumn("OffsetLong", GetType(Integer))
            Me.columnOffsetLong.DefaultValue = 0
            MyBase.Columns.Add(Me.columnOffsetLong)
            Me.columnScaleFloat = New Global.System.Data.DataColumn("ScaleFloat", GetType(Single))
            Me.columnScaleFloat.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnScaleFloat)
            Me.columnScaleLong = New Global.System.Data.DataColumn("ScaleLong", GetType(Integer))
            Me.columnScaleLong.DefaultValue = 0
            MyBase.Columns.Add(Me.columnScaleLong)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String))
            Me.columnDescription.DefaultValue = String.Empty
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnUdm = New Global.System.Data.DataColumn("Udm", GetType(String))
            Me.columnUdm.DefaultValue = String.Empty
            MyBase.Columns.Add(Me.columnUdm)
        End Sub

        Public ReadOnly Property SlaveAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSlaveAddress
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        Public ReadOnly Property InputTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInputType
            End Get
        End Property

        Public ReadOnly Property IsMSWfirstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsMSWfirst
            End Get
        End Property

        Public ReadOnly Property IsScaleTypeInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsScaleTypeInt32
            End Get
        End Property

        Public ReadOnly Property IsOffsetTypeInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsOffsetTypeInt32
            End Get
        End Property

        Public ReadOnly Property IsAverageEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAverageEnabled
            End Get
        End Property

        Public ReadOnly Property OffsetFloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetFloat
            End Get
        End Property

        Public ReadOnly Property OffsetLongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetLong
            End Get
        End Property

        Public ReadOnly Property ScaleFloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleFloat
            End Get
        End Property

        Public ReadOnly Property ScaleLongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleLong
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property UdmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUdm
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LettureRow
            Get
                Return CType(Me.Rows(index), LettureRow)
            End Get
        End Property

        Public Overloads Function AddLettureRow(ByVal SlaveAddress As Byte, ByVal Address As Integer, ByVal Type As Integer, ByVal InputType As Integer, ByVal IsMSWfirst As Boolean, ByVal IsScaleTypeInt32 As Boolean, ByVal IsOffsetTypeInt32 As Boolean, ByVal IsAverageEnabled As Boolean, ByVal OffsetFloat As Single, ByVal OffsetLong As Integer, ByVal ScaleFloat As Single, ByVal ScaleLong As Integer, ByVal Description As String, ByVal Udm As String) As LettureRow
            Dim rowLetture As LettureRow = CType(Me.NewRow(), LettureRow)
            rowLetture.ItemArray = New Object() {SlaveAddress, Address, Type, InputType, IsMSWfirst, IsScaleTypeInt32, IsOffsetTypeInt32, IsAverageEnabled, OffsetFloat, OffsetLong, ScaleFloat, ScaleLong, Description, Udm}
            Me.Rows.Add(rowLetture)
            Return rowLetture
        End Function

        Public Function NewLettureRow() As LettureRow
            Return CType(Me.NewRow(), LettureRow)
        End Function

        Public Sub RemoveLettureRow(ByVal row As LettureRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LettureRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LettureRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LettureDataTable()
        End Function
    End Class

    Partial Public Class LettureRow
        Inherits Global.System.Data.DataRow

        Private tableLetture As LettureDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLetture = CType(Me.Table, LettureDataTable)
        End Sub

        Public Property SlaveAddress() As Byte
            Get
                Return CType(Me(Me.tableLetture.SlaveAddressColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableLetture.SlaveAddressColumn) = value
            End Set
        End Property

        Public Property Address() As Integer
            Get
                Return CType(Me(Me.tableLetture.AddressColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLetture.AddressColumn) = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CType(Me(Me.tableLetture.TypeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLetture.TypeColumn) = value
            End Set
        End Property

        Public Property InputType() As Integer
            Get
                Return CType(Me(Me.tableLetture.InputTypeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLetture.InputTypeColumn) = value
            End Set
        End Property

        Public Property IsMSWfirst() As Boolean
            Get
                Return CType(Me(Me.tableLetture.IsMSWfirstColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableLetture.IsMSWfirstColumn) = value
            End Set
        End Property

        Public Property IsScaleTypeInt32() As Boolean
            Get
                Return CType(Me(Me.tableLetture.IsScaleTypeInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableLetture.IsScaleTypeInt32Column) = value
            End Set
        End Property

        Public Property IsOffsetTypeInt32() As Boolean
            Get
                Return CType(Me(Me.tableLetture.IsOffsetTypeInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableLetture.IsOffsetTypeInt32Column) = value
            End Set
        End Property

        Public Property IsAverageEnabled() As Boolean
            Get
                Return CType(Me(Me.tableLetture.IsAverageEnabledColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableLetture.IsAverageEnabledColumn) = value
            End Set
        End Property

        Public Property OffsetFloat() As Single
            Get
                Return CType(Me(Me.tableLetture.OffsetFloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableLetture.OffsetFloatColumn) = value
            End Set
        End Property

        Public Property OffsetLong() As Integer
            Get
                Return CType(Me(Me.tableLetture.OffsetLongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLetture.OffsetLongColumn) = value
            End Set
        End Property

        Public Property ScaleFloat() As Single
            Get
                Return CType(Me(Me.tableLetture.ScaleFloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableLetture.ScaleFloatColumn) = value
            End Set
        End Property

        Public Property ScaleLong() As Integer
            Get
                Return CType(Me(Me.tableLetture.ScaleLongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLetture.ScaleLongColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableLetture.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLetture.DescriptionColumn) = value
            End Set
        End Property

        Public Property Udm() As String
            Get
                Return CType(Me(Me.tableLetture.UdmColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLetture.UdmColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Functions: one row per used function slot.
    ''' </summary>
    Partial Public Class FunzioniDataTable
        Inherits Global.System.Data.TypedTableBase(Of FunzioniRow)

        Private columnOperationCode As Global.System.Data.DataColumn
        Private columnInputID1 As Global.System.Data.DataColumn
        Private columnInputID2 As Global.System.Data.DataColumn
        Private columnInputID3 As Global.System.Data.DataColumn
        Private columnIsThresholdEnabled As Global.System.Data.DataColumn
        Private columnIsScaleTypeInt32 As Global.System.Data.DataColumn
        Private columnIsOffsetTypeInt32 As Global.System.Data.DataColumn
        Private columnIsOutTypeBoolean As Global.System.Data.DataColumn
        Private columnOffsetFloat As Global.System.Data.DataColumn
        Private columnOffsetLong As Global.System.Data.DataColumn
        Private columnScaleFloat As Global.System.Data.DataColumn
        Private columnScaleLong As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnUdm As Global.System.Data.DataColumn
        Private columnHI_THR_ENABLED As Global.System.Data.DataColumn
        Private columnHI_THR_IsInt32 As Global.System.Data.DataColumn
        Private columnHI_HYST_ENABLED As Global.System.Data.DataColumn
        Private columnHI_HYST_IsInt32 As Global.System.Data.DataColumn
        Private columnLO_THR_ENABLED As Global.System.Data.DataColumn
        Private columnLO_THR_IsInt32 As Global.System.Data.DataColumn
        Private columnLO_HYST_ENABLED As Global.System.Data.DataColumn
        Private columnLO_HYST_IsInt32 As Global.System.Data.DataColumn
        Private columnHI_THR_Float As Global.System.Data.DataColumn
        Private columnHI_THR_Long As Global.System.Data.DataColumn
        Private columnHI_HYST_Float As Global.System.Data.DataColumn
        Private columnHI_HYST_Long As Global.System.Data.DataColumn
        Private columnLO_THR_Float As Global.System.Data.DataColumn
        Private columnLO_THR_Long As Global.System.Data.DataColumn
        Private columnLO_HYST_Float As Global.System.Data.DataColumn
        Private columnLO_HYST_Long As Global.System.Data.DataColumn

        Public Sub New()
            Me.New("Funzioni")
        End Sub

        Protected Sub New(ByVal nome As String)
            Me.TableName = nome
            Me.columnOperationCode = New Global.System.Data.DataColumn("OperationCode", GetType(Byte))
            Me.columnOperationCode.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnOperationCode)
            Me.columnInputID1 = New Global.System.Data.DataColumn("InputID1", GetType(Byte))
            Me.columnInputID1.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnInputID1)
            Me.columnInputID2 = New Global.System.Data.DataColumn("InputID2", GetType(Byte))
            Me.columnInputID2.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnInputID2)
            Me.columnInputID3 = New Global.System.Data.DataColumn("InputID3", GetType(Byte))
            Me.columnInputID3.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnInputID3)
            Me.columnIsThresholdEnabled = New Global.System.Data.DataColumn("IsThresholdEnabled", GetType(Boolean))
            Me.columnIsThresholdEnabled.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsThresholdEnabled)
            Me.columnIsScaleTypeInt32 = New Global.System.Data.DataColumn("IsScaleTypeInt32", GetType(Boolean))
            Me.columnIsScaleTypeInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsScaleTypeInt32)
            Me.columnIsOffsetTypeInt32 = New Global.System.Data.DataColumn("IsOffsetTypeInt32", GetType(Boolean))
            Me.columnIsOffsetTypeInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsOffsetTypeInt32)
            Me.columnIsOutTypeBoolean = New Global.System.Data.DataColumn("IsOutTypeBoolean", GetType(Boolean))
            Me.columnIsOutTypeBoolean.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsOutTypeBoolean)
            Me.columnOffsetFloat = New Global.System.Data.DataColumn("OffsetFloat", GetType(Single))
            Me.columnOffsetFloat.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnOffsetFloat)
            Me.columnOffsetLong = New Global.System.Data.DataColumn("OffsetLong", GetType(Integer))
            Me.columnOffsetLong.DefaultValue = 0
            MyBase.Columns.Add(Me.columnOffsetLong)
            Me.columnScaleFloat = New Global.System.Data.DataColumn("ScaleFloat", GetType(Single))
            Me.columnScaleFloat.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnScaleFloat)
            Me.columnScaleLong = New Global.System.Data.DataColumn("ScaleLong", GetType(Integer))
            Me.columnScaleLong.DefaultValue = 0
            MyBase.Columns.Add(Me.columnScaleLong)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String))
            Me.columnDescription.DefaultValue = String.Empty
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnUdm = New Global.System.Data.DataColumn("Udm", GetType(String))
            Me.columnUdm.DefaultValue = String.Empty
            MyBase.Columns.Add(Me.columnUdm)
            Me.columnHI_THR_ENABLED = New Global.System.Data.DataColumn("HI_THR_ENABLED", GetType(Boolean))
            Me.columnHI_THR_ENABLED.DefaultValue = False
            MyBase.Columns.Add(Me.columnHI_THR_ENABLED)
            Me.columnHI_THR_IsInt32 = New Global.System.Data.DataColumn("HI_THR_IsInt32", GetType(Boolean))
            Me.columnHI_THR_IsInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnHI_THR_IsInt32)
            Me.columnHI_HYST_ENABLED = New Global.System.Data.DataColumn("HI_HYST_ENABLED", GetType(Boolean))
            Me.columnHI_HYST_ENABLED.DefaultValue = False
            MyBase.Columns.Add(Me.columnHI_HYST_ENABLED)
            Me.columnHI_HYST_IsInt32 = New Global.System.Data.DataColumn("HI_HYST_IsInt32", GetType(Boolean))
            Me.columnHI_HYST_IsInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnHI_HYST_IsInt32)
            Me.columnLO_THR_ENABLED = New Global.System.Data.DataColumn("LO_THR_ENABLED", GetType(Boolean))
            Me.columnLO_THR_ENABLED.DefaultValue = False
            MyBase.Columns.Add(Me.columnLO_THR_ENABLED)
            Me.columnLO_THR_IsInt32 = New Global.System.Data.DataColumn("LO_THR_IsInt32", GetType(Boolean))
            Me.columnLO_THR_IsInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnLO_THR_IsInt32)
            Me.columnLO_HYST_ENABLED = New Global.System.Data.DataColumn("LO_HYST_ENABLED", GetType(Boolean))
            Me.columnLO_HYST_ENABLED.DefaultValue = False
            MyBase.Columns.Add(Me.columnLO_HYST_ENABLED)
            Me.columnLO_HYST_IsInt32 = New Global.System.Data.DataColumn("LO_HYST_IsInt32", GetType(Boolean))
            Me.columnLO_HYST_IsInt32.DefaultValue = False
            MyBase.Columns.Add(Me.columnLO_HYST_IsInt32)
            Me.columnHI_THR_Float = New Global.System.Data.DataColumn("HI_THR_Float", GetType(Single))
            Me.columnHI_THR_Float.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnHI_THR_Float)
            Me.columnHI_THR_Long = New Global.System.Data.DataColumn("HI_THR_Long", GetType(Integer))
            Me.columnHI_THR_Long.DefaultValue = 0
            MyBase.Columns.Add(Me.columnHI_THR_Long)
            Me.columnHI_HYST_Float = New Global.System.Data.DataColumn("HI_HYST_Float", GetType(Single))
            Me.columnHI_HYST_Float.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnHI_HYST_Float)
            Me.columnHI_HYST_Long = New Global.System.Data.DataColumn("HI_HYST_Long", GetType(Integer))
            Me.columnHI_HYST_Long.DefaultValue = 0
            MyBase.Columns.Add(Me.columnHI_HYST_Long)
            Me.columnLO_THR_Float = New Global.System.Data.DataColumn("LO_THR_Float", GetType(Single))
            Me.columnLO_THR_Float.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnLO_THR_Float)
            Me.columnLO_THR_Long = New Global.System.Data.DataColumn("LO_THR_Long", GetType(Integer))
            Me.columnLO_THR_Long.DefaultValue = 0
            MyBase.Columns.Add(Me.columnLO_THR_Long)
            Me.columnLO_HYST_Float = New Global.System.Data.DataColumn("LO_HYST_Float", GetType(Single))
            Me.columnLO_HYST_Float.DefaultValue = 0.0F
            MyBase.Columns.Add(Me.columnLO_HYST_Float)
            Me.columnLO_HYST_Long = New Global.System.Data.DataColumn("LO_HYST_Long", GetType(Integer))
            Me.columnLO_HYST_Long.DefaultValue = 0
            MyBase.Columns.Add(Me.columnLO_HYST_Long)
        End Sub

        Public ReadOnly Property OperationCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOperationCode
            End Get
        End Property

        Public ReadOnly Property InputID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInputID1
            End Get
        End Property

        Public ReadOnly Property InputID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInputID2
            End Get
        End Property

        Public ReadOnly Property InputID3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInputID3
            End Get
        End Property

        Public ReadOnly Property IsThresholdEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsThresholdEnabled
            End Get
        End Property

        Public ReadOnly Property IsScaleTypeInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsScaleTypeInt32
            End Get
        End Property

        Public ReadOnly Property IsOffsetTypeInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsOffsetTypeInt32
            End Get
        End Property

        Public ReadOnly Property IsOutTypeBooleanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsOutTypeBoolean
            End Get
        End Property

        Public ReadOnly Property OffsetFloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetFloat
            End Get
        End Property

        Public ReadOnly Property OffsetLongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetLong
            End Get
        End Property

        Public ReadOnly Property ScaleFloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleFloat
            End Get
        End Property

        Public ReadOnly Property ScaleLongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleLong
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property UdmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUdm
            End Get
        End Property

        Public ReadOnly Property HI_THR_ENABLEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_THR_ENABLED
            End Get
        End Property

        Public ReadOnly Property HI_THR_IsInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_THR_IsInt32
            End Get
        End Property

        Public ReadOnly Property HI_HYST_ENABLEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_HYST_ENABLED
            End Get
        End Property

        Public ReadOnly Property HI_HYST_IsInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_HYST_IsInt32
            End Get
        End Property

        Public ReadOnly Property LO_THR_ENABLEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_THR_ENABLED
            End Get
        End Property

        Public ReadOnly Property LO_THR_IsInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_THR_IsInt32
            End Get
        End Property

        Public ReadOnly Property LO_HYST_ENABLEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_HYST_ENABLED
            End Get
        End Property

        Public ReadOnly Property LO_HYST_IsInt32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_HYST_IsInt32
            End Get
        End Property

        Public ReadOnly Property HI_THR_FloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_THR_Float
            End Get
        End Property

        Public ReadOnly Property HI_THR_LongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_THR_Long
            End Get
        End Property

        Public ReadOnly Property HI_HYST_FloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_HYST_Float
            End Get
        End Property

        Public ReadOnly Property HI_HYST_LongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHI_HYST_Long
            End Get
        End Property

        Public ReadOnly Property LO_THR_FloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_THR_Float
            End Get
        End Property

        Public ReadOnly Property LO_THR_LongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_THR_Long
            End Get
        End Property

        Public ReadOnly Property LO_HYST_FloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_HYST_Float
            End Get
        End Property

        Public ReadOnly Property LO_HYST_LongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLO_HYST_Long
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FunzioniRow
            Get
                Return CType(Me.Rows(index), FunzioniRow)
            End Get
        End Property

        Public Overloads Function AddFunzioniRow(ByVal OperationCode As Byte, ByVal InputID1 As Byte, ByVal InputID2 As Byte, ByVal InputID3 As Byte, ByVal IsThresholdEnabled As Boolean, ByVal IsScaleTypeInt32 As Boolean, ByVal IsOffsetTypeInt32 As Boolean, ByVal IsOutTypeBoolean As Boolean, ByVal OffsetFloat As Single, ByVal OffsetLong As Integer, ByVal ScaleFloat As Single, ByVal ScaleLong As Integer, ByVal Description As String, ByVal Udm As String, ByVal HI_THR_ENABLED As Boolean, ByVal HI_THR_IsInt32 As Boolean, ByVal HI_HYST_ENABLED As Boolean, ByVal HI_HYST_IsInt32 As Boolean, ByVal LO_THR_ENABLED As Boolean, ByVal LO_THR_IsInt32 As Boolean, ByVal LO_HYST_ENABLED As Boolean, ByVal LO_HYST_IsInt32 As Boolean, ByVal HI_THR_Float As Single, ByVal HI_THR_Long As Integer, ByVal HI_HYST_Float As Single, ByVal HI_HYST_Long As Integer, ByVal LO_THR_Float As Single, ByVal LO_THR_Long As Integer, ByVal LO_HYST_Float As Single, ByVal LO_HYST_Long As Integer) As FunzioniRow
            Dim rowFunzioni As FunzioniRow = CType(Me.NewRow(), FunzioniRow)
            rowFunzioni.ItemArray = New Object() {OperationCode, InputID1, InputID2, InputID3, IsThresholdEnabled, IsScaleTypeInt32, IsOffsetTypeInt32, IsOutTypeBoolean, OffsetFloat, OffsetLong, ScaleFloat, ScaleLong, Description, Udm, HI_THR_ENABLED, HI_THR_IsInt32, HI_HYST_ENABLED, HI_HYST_IsInt32, LO_THR_ENABLED, LO_THR_IsInt32, LO_HYST_ENABLED, LO_HYST_IsInt32, HI_THR_Float, HI_THR_Long, HI_HYST_Float, HI_HYST_Long, LO_THR_Float, LO_THR_Long, LO_HYST_Float, LO_HYST_Long}
            Me.Rows.Add(rowFunzioni)
            Return rowFunzioni
        End Function

        Public Function NewFunzioniRow() As FunzioniRow
            Return CType(Me.NewRow(), FunzioniRow)
        End Function

        Public Sub RemoveFunzioniRow(ByVal row As FunzioniRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FunzioniRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FunzioniRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FunzioniDataTable()
        End Function
    End Class

    Partial Public Class FunzioniRow
        Inherits Global.System.Data.DataRow

        Private tableFunzioni As FunzioniDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFunzioni = CType(Me.Table, FunzioniDataTable)
        End Sub

        Public Property OperationCode() As Byte
            Get
                Return CType(Me(Me.tableFunzioni.OperationCodeColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableFunzioni.OperationCodeColumn) = value
            End Set
        End Property

        Public Property InputID1() As Byte
            Get
                Return CType(Me(Me.tableFunzioni.InputID1Column), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableFunzioni.InputID1Column) = value
            End Set
        End Property

        Public Property InputID2() As Byte
            Get
                Return CType(Me(Me.tableFunzioni.InputID2Column), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableFunzioni.InputID2Column) = value
            End Set
        End Property

        Public Property InputID3() As Byte
            Get
                Return CType(Me(Me.tableFunzioni.InputID3Column), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableFunzioni.InputID3Column) = value
            End Set
        End Property

        Public Property IsThresholdEnabled() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.IsThresholdEnabledColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.IsThresholdEnabledColumn) = value
            End Set
        End Property

        Public Property IsScaleTypeInt32() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.IsScaleTypeInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.IsScaleTypeInt32Column) = value
            End Set
        End Property

        Public Property IsOffsetTypeInt32() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.IsOffsetTypeInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.IsOffsetTypeInt32Column) = value
            End Set
        End Property

        Public Property IsOutTypeBoolean() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.IsOutTypeBooleanColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.IsOutTypeBooleanColumn) = value
            End Set
        End Property

        Public Property OffsetFloat() As Single
            Get
                Return CType(Me(Me.tableFunzioni.OffsetFloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableFunzioni.OffsetFloatColumn) = value
            End Set
        End Property

        Public Property OffsetLong() As Integer
            Get
                Return CType(Me(Me.tableFunzioni.OffsetLongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFunzioni.OffsetLongColumn) = value
            End Set
        End Property

        Public Property ScaleFloat() As Single
            Get
                Return CType(Me(Me.tableFunzioni.ScaleFloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableFunzioni.ScaleFloatColumn) = value
            End Set
        End Property

        Public Property ScaleLong() As Integer
            Get
                Return CType(Me(Me.tableFunzioni.ScaleLongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFunzioni.ScaleLongColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableFunzioni.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableFunzioni.DescriptionColumn) = value
            End Set
        End Property

        Public Property Udm() As String
            Get
                Return CType(Me(Me.tableFunzioni.UdmColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableFunzioni.UdmColumn) = value
            End Set
        End Property

        Public Property HI_THR_ENABLED() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.HI_THR_ENABLEDColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.HI_THR_ENABLEDColumn) = value
            End Set
        End Property

        Public Property HI_THR_IsInt32() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.HI_THR_IsInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.HI_THR_IsInt32Column) = value
            End Set
        End Property

        Public Property HI_HYST_ENABLED() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.HI_HYST_ENABLEDColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.HI_HYST_ENABLEDColumn) = value
            End Set
        End Property

        Public Property HI_HYST_IsInt32() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.HI_HYST_IsInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.HI_HYST_IsInt32Column) = value
            End Set
        End Property

        Public Property LO_THR_ENABLED() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.LO_THR_ENABLEDColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.LO_THR_ENABLEDColumn) = value
            End Set
        End Property

        Public Property LO_THR_IsInt32() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.LO_THR_IsInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.LO_THR_IsInt32Column) = value
            End Set
        End Property

        Public Property LO_HYST_ENABLED() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.LO_HYST_ENABLEDColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.LO_HYST_ENABLEDColumn) = value
            End Set
        End Property

        Public Property LO_HYST_IsInt32() As Boolean
            Get
                Return CType(Me(Me.tableFunzioni.LO_HYST_IsInt32Column), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFunzioni.LO_HYST_IsInt32Column) = value
            End Set
        End Property

        Public Property HI_THR_Float() As Single
            Get
                Return CType(Me(Me.tableFunzioni.HI_THR_FloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableFunzioni.HI_THR_FloatColumn) = value
            End Set
        End Property

        Public Property HI_THR_Long() As Integer
            Get
                Return CType(Me(Me.tableFunzioni.HI_THR_LongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFunzioni.HI_THR_LongColumn) = value
            End Set
        End Property

        Public Property HI_HYST_Float() As Single
            Get
                Return CType(Me(Me.tableFunzioni.HI_HYST_FloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableFunzioni.HI_HYST_FloatColumn) = value
            End Set
        End Property

        Public Property HI_HYST_Long() As Integer
            Get
                Return CType(Me(Me.tableFunzioni.HI_HYST_LongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFunzioni.HI_HYST_LongColumn) = value
            End Set
        End Property

        Public Property LO_THR_Float() As Single
            Get
                Return CType(Me(Me.tableFunzioni.LO_THR_FloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableFunzioni.LO_THR_FloatColumn) = value
            End Set
        End Property

        Public Property LO_THR_Long() As Integer
            Get
                Return CType(Me(Me.tableFunzioni.LO_THR_LongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFunzioni.LO_THR_LongColumn) = value
            End Set
        End Property

        Public Property LO_HYST_Float() As Single
            Get
                Return CType(Me(Me.tableFunzioni.LO_HYST_FloatColumn), Single)
            End Get
            Set(ByVal value As Single)
                Me(Me.tableFunzioni.LO_HYST_FloatColumn) = value
            End Set
        End Property

        Public Property LO_HYST_Long() As Integer
            Get
                Return CType(Me(Me.tableFunzioni.LO_HYST_LongColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFunzioni.LO_HYST_LongColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Writes: one row per used write slot.
    ''' </summary>
    Partial Public Class ScrittureDataTable
        Inherits Global.System.Data.TypedTableBase(Of ScrittureRow)

        Private columnSlaveAddress As Global.System.Data.DataColumn
        Private columnAddress As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnData_ID As Global.System.Data.DataColumn
        Private columnTriggerEnabled As Global.System.Data.DataColumn
        Private columnIs_THR_LO As Global.System.Data.DataColumn
        Private columnTriggerMode As Global.System.Data.DataColumn
        Private columnIsMSWfirst As Global.System.Data.DataColumn
        Private columnOutputType As Global.System.Data.DataColumn
        Private columnNumBit As Global.System.Data.DataColumn
        Private columnAlarmWord As Global.System.Data.DataColumn

        Public Sub New()
            Me.New("Scritture")
        End Sub

        Protected Sub New(ByVal nome As String)
            Me.TableName = nome
            Me.columnSlaveAddress = New Global.System.Data.DataColumn("SlaveAddress", GetType(Byte))
            Me.columnSlaveAddress.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnSlaveAddress)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(Integer))
            Me.columnAddress.DefaultValue = 0
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(Integer))
            Me.columnType.DefaultValue = 0
            MyBase.Columns.Add(Me.columnType)
            Me.columnData_ID = New Global.System.Data.DataColumn("Data_ID", GetType(Byte))
            Me.columnData_ID.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnData_ID)
            Me.columnTriggerEnabled = New Global.System.Data.DataColumn("TriggerEnabled", GetType(Boolean))
            Me.columnTriggerEnabled.DefaultValue = False
            MyBase.Columns.Add(Me.columnTriggerEnabled)
            Me.columnIs_THR_LO = New Global.System.Data.DataColumn("Is_THR_LO", GetType(Boolean))
            Me.columnIs_THR_LO.DefaultValue = False
            MyBase.Columns.Add(Me.columnIs_THR_LO)
            Me.columnTriggerMode = New Global.System.Data.DataColumn("TriggerMode", GetType(Integer))
            Me.columnTriggerMode.DefaultValue = 0
            MyBase.Columns.Add(Me.columnTriggerMode)
            Me.columnIsMSWfirst = New Global.System.Data.DataColumn("IsMSWfirst", GetType(Boolean))
            Me.columnIsMSWfirst.DefaultValue = False
            MyBase.Columns.Add(Me.columnIsMSWfirst)
            Me.columnOutputType = New Global.System.Data.DataColumn("OutputType", GetType(Integer))
            Me.columnOutputType.DefaultValue = 0
            MyBase.Columns.Add(Me.columnOutputType)
            Me.columnNumBit = New Global.System.Data.DataColumn("NumBit", GetType(Byte))
            Me.columnNumBit.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnNumBit)
            Me.columnAlarmWord = New Global.System.Data.DataColumn("AlarmWord", GetType(Short))
            Me.columnAlarmWord.DefaultValue = CShort(0)
            MyBase.Columns.Add(Me.columnAlarmWord)
        End Sub

        Public ReadOnly Property SlaveAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSlaveAddress
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        Public ReadOnly Property Data_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData_ID
            End Get
        End Property

        Public ReadOnly Property TriggerEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTriggerEnabled
            End Get
        End Property

        Public ReadOnly Property Is_THR_LOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIs_THR_LO
            End Get
        End Property

        Public ReadOnly Property TriggerModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTriggerMode
            End Get
        End Property

        Public ReadOnly Property IsMSWfirstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsMSWfirst
            End Get
        End Property

        Public ReadOnly Property OutputTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutputType
            End Get
        End Property

        Public ReadOnly Property NumBitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumBit
            End Get
        End Property

        Public ReadOnly Property AlarmWordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAlarmWord
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ScrittureRow
            Get
                Return CType(Me.Rows(index), ScrittureRow)
            End Get
        End Property

        Public Overloads Function AddScrittureRow(ByVal SlaveAddress As Byte, ByVal Address As Integer, ByVal Type As Integer, ByVal Data_ID As Byte, ByVal TriggerEnabled As Boolean, ByVal Is_THR_LO As Boolean, ByVal TriggerMode As Integer, ByVal IsMSWfirst As Boolean, ByVal OutputType As Integer, ByVal NumBit As Byte, ByVal AlarmWord As Short) As ScrittureRow
            Dim rowScritture As ScrittureRow = CType(Me.NewRow(), ScrittureRow)
            rowScritture.ItemArray = New Object() {SlaveAddress, Address, Type, Data_ID, TriggerEnabled, Is_THR_LO, TriggerMode, IsMSWfirst, OutputType, NumBit, AlarmWord}
            Me.Rows.Add(rowScritture)
            Return rowScritture
        End Function

        Public Function NewScrittureRow() As ScrittureRow
            Return CType(Me.NewRow(), ScrittureRow)
        End Function

        Public Sub RemoveScrittureRow(ByVal row As ScrittureRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ScrittureRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ScrittureRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ScrittureDataTable()
        End Function
    End Class

    Partial Public Class ScrittureRow
        Inherits Global.System.Data.DataRow

        Private tableScritture As ScrittureDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableScritture = CType(Me.Table, ScrittureDataTable)
        End Sub

        Public Property SlaveAddress() As Byte
            Get
                Return CType(Me(Me.tableScritture.SlaveAddressColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableScritture.SlaveAddressColumn) = value
            End Set
        End Property

        Public Property Address() As Integer
            Get
                Return CType(Me(Me.tableScritture.AddressColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScritture.AddressColumn) = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CType(Me(Me.tableScritture.TypeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScritture.TypeColumn) = value
            End Set
        End Property

        Public Property Data_ID() As Byte
            Get
                Return CType(Me(Me.tableScritture.Data_IDColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableScritture.Data_IDColumn) = value
            End Set
        End Property

        Public Property TriggerEnabled() As Boolean
            Get
                Return CType(Me(Me.tableScritture.TriggerEnabledColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableScritture.TriggerEnabledColumn) = value
            End Set
        End Property

        Public Property Is_THR_LO() As Boolean
            Get
                Return CType(Me(Me.tableScritture.Is_THR_LOColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableScritture.Is_THR_LOColumn) = value
            End Set
        End Property

        Public Property TriggerMode() As Integer
            Get
                Return CType(Me(Me.tableScritture.TriggerModeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScritture.TriggerModeColumn) = value
            End Set
        End Property

        Public Property IsMSWfirst() As Boolean
            Get
                Return CType(Me(Me.tableScritture.IsMSWfirstColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableScritture.IsMSWfirstColumn) = value
            End Set
        End Property

        Public Property OutputType() As Integer
            Get
                Return CType(Me(Me.tableScritture.OutputTypeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScritture.OutputTypeColumn) = value
            End Set
        End Property

        Public Property NumBit() As Byte
            Get
                Return CType(Me(Me.tableScritture.NumBitColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableScritture.NumBitColumn) = value
            End Set
        End Property

        Public Property AlarmWord() As Short
            Get
                Return CType(Me(Me.tableScritture.AlarmWordColumn), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableScritture.AlarmWordColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Display slots, keyed by the value shown (Data_ID: read 0-19, function 20 + n).
    ''' </summary>
    Partial Public Class ViewDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewRow)

        Private columnEnabled As Global.System.Data.DataColumn
        Private columnMode As Global.System.Data.DataColumn
        Private columnData_ID As Global.System.Data.DataColumn

        Public Sub New()
            Me.New("View")
        End Sub

        Protected Sub New(ByVal nome As String)
            Me.TableName = nome
            Me.columnEnabled = New Global.System.Data.DataColumn("Enabled", GetType(Boolean))
            Me.columnEnabled.DefaultValue = False
            MyBase.Columns.Add(Me.columnEnabled)
            Me.columnMode = New Global.System.Data.DataColumn("Mode", GetType(Integer))
            Me.columnMode.DefaultValue = 0
            MyBase.Columns.Add(Me.columnMode)
            Me.columnData_ID = New Global.System.Data.DataColumn("Data_ID", GetType(Byte))
            Me.columnData_ID.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnData_ID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ViewKey1", New Global.System.Data.DataColumn() {Me.columnData_ID}, True))
        End Sub

        Public ReadOnly Property EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnabled
            End Get
        End Property

        Public ReadOnly Property ModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMode
            End Get
        End Property

        Public ReadOnly Property Data_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData_ID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ViewRow
            Get
                Return CType(Me.Rows(index), ViewRow)
            End Get
        End Property

        Public Overloads Function AddViewRow(ByVal Enabled As Boolean, ByVal Mode As Integer, ByVal Data_ID As Byte) As ViewRow
            Dim rowView As ViewRow = CType(Me.NewRow(), ViewRow)
            rowView.ItemArray = New Object() {Enabled, Mode, Data_ID}
            Me.Rows.Add(rowView)
            Return rowView
        End Function

        Public Function FindByData_ID(ByVal Data_ID As Byte) As ViewRow
            Return CType(Me.Rows.Find(New Object() {Data_ID}), ViewRow)
        End Function

        Public Function NewViewRow() As ViewRow
            Return CType(Me.NewRow(), ViewRow)
        End Function

        Public Sub RemoveViewRow(ByVal row As ViewRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViewRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ViewRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ViewDataTable()
        End Function
    End Class

    Partial Public Class ViewRow
        Inherits Global.System.Data.DataRow

        Private tableView As ViewDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableView = CType(Me.Table, ViewDataTable)
        End Sub

        Public Property Enabled() As Boolean
            Get
                Return CType(Me(Me.tableView.EnabledColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableView.EnabledColumn) = value
            End Set
        End Property

        Public Property Mode() As Integer
            Get
                Return CType(Me(Me.tableView.ModeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableView.ModeColumn) = value
            End Set
        End Property

        Public Property Data_ID() As Byte
            Get
                Return CType(Me(Me.tableView.Data_IDColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableView.Data_IDColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Working copy of View with its 1-based position and the name of the value.
    ''' </summary>
    Partial Public Class ViewOrdineDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewOrdineRow)

        Private columnEnabled As Global.System.Data.DataColumn
        Private columnMode As Global.System.Data.DataColumn
        Private columnData_ID As Global.System.Data.DataColumn
        Private columnOrdine As Global.System.Data.DataColumn
        Private columnNome As Global.System.Data.DataColumn

        Public Sub New()
            Me.New("ViewOrdine")
        End Sub

        Protected Sub New(ByVal nome As String)
            Me.TableName = nome
            Me.columnEnabled = New Global.System.Data.DataColumn("Enabled", GetType(Boolean))
            Me.columnEnabled.DefaultValue = False
            MyBase.Columns.Add(Me.columnEnabled)
            Me.columnMode = New Global.System.Data.DataColumn("Mode", GetType(Integer))
            Me.columnMode.DefaultValue = 0
            MyBase.Columns.Add(Me.columnMode)
            Me.columnData_ID = New Global.System.Data.DataColumn("Data_ID", GetType(Byte))
            Me.columnData_ID.DefaultValue = CByte(0)
            MyBase.Columns.Add(Me.columnData_ID)
            Me.columnOrdine = New Global.System.Data.DataColumn("Ordine", GetType(Integer))
            Me.columnOrdine.DefaultValue = 0
            MyBase.Columns.Add(Me.columnOrdine)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String))
            Me.columnNome.DefaultValue = String.Empty
            MyBase.Columns.Add(Me.columnNome)
        End Sub

        Public ReadOnly Property EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnabled
            End Get
        End Property

        Public ReadOnly Property ModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMode
            End Get
        End Property

        Public ReadOnly Property Data_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData_ID
            End Get
        End Property

        Public ReadOnly Property OrdineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrdine
            End Get
        End Property

        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ViewOrdineRow
            Get
                Return CType(Me.Rows(index), ViewOrdineRow)
            End Get
        End Property

        Public Overloads Function AddViewOrdineRow(ByVal Enabled As Boolean, ByVal Mode As Integer, ByVal Data_ID As Byte, ByVal Ordine As Integer, ByVal Nome As String) As ViewOrdineRow
            Dim rowViewOrdine As ViewOrdineRow = CType(Me.NewRow(), ViewOrdineRow)
            rowViewOrdine.ItemArray = New Object() {Enabled, Mode, Data_ID, Ordine, Nome}
            Me.Rows.Add(rowViewOrdine)
            Return rowViewOrdine
        End Function

        Public Function NewViewOrdineRow() As ViewOrdineRow
            Return CType(Me.NewRow(), ViewOrdineRow)
        End Function

        Public Sub RemoveViewOrdineRow(ByVal row As ViewOrdineRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViewOrdineRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ViewOrdineRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ViewOrdineDataTable()
        End Function
    End Class

    Partial Public Class ViewOrdineRow
        Inherits Global.System.Data.DataRow

        Private tableViewOrdine As ViewOrdineDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableViewOrdine = CType(Me.Table, ViewOrdineDataTable)
        End Sub

        Public Property Enabled() As Boolean
            Get
                Return CType(Me(Me.tableViewOrdine.EnabledColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableViewOrdine.EnabledColumn) = value
            End Set
        End Property

        Public Property Mode() As Integer
            Get
                Return CType(Me(Me.tableViewOrdine.ModeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableViewOrdine.ModeColumn) = value
            End Set
        End Property

        Public Property Data_ID() As Byte
            Get
                Return CType(Me(Me.tableViewOrdine.Data_IDColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableViewOrdine.Data_IDColumn) = value
            End Set
        End Property

        Public Property Ordine() As Integer
            Get
                Return CType(Me(Me.tableViewOrdine.OrdineColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableViewOrdine.OrdineColumn) = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return CType(Me(Me.tableViewOrdine.NomeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableViewOrdine.NomeColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Choice list of the inputs (ID, Description); the six InputIDn_Bool/Int lists hold the same columns.
    ''' </summary>
    Partial Public Class InputIDDataTable
        Inherits Global.System.Data.TypedTableBase(Of InputIDRow)

        Private columnID As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn

        Public Sub New()
            Me.New("InputID")
        End Sub

        Protected Sub New(ByVal nome As String)
            Me.TableName = nome
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer))
            Me.columnID.DefaultValue = 0
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String))
            Me.columnDescription.DefaultValue = String.Empty
            MyBase.Columns.Add(Me.columnDescription)
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As InputIDRow
            Get
                Return CType(Me.Rows(index), InputIDRow)
            End Get
        End Property

        Public Overloads Function AddInputIDRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Dim rowInputID As InputIDRow = CType(Me.NewRow(), InputIDRow)
            rowInputID.ItemArray = New Object() {ID, Description}
            Me.Rows.Add(rowInputID)
            Return rowInputID
        End Function

        Public Function NewInputIDRow() As InputIDRow
            Return CType(Me.NewRow(), InputIDRow)
        End Function

        Public Sub RemoveInputIDRow(ByVal row As InputIDRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InputIDRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InputIDRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputIDDataTable()
        End Function
    End Class

    Partial Public Class InputIDRow
        Inherits Global.System.Data.DataRow

        Private tableInputID As InputIDDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInputID = CType(Me.Table, InputIDDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInputID.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInputID.IDColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableInputID.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInputID.DescriptionColumn) = value
            End Set
        End Property

    End Class

    Public Class InputID1_BoolDataTable
        Inherits InputIDDataTable

        Public Sub New()
            MyBase.New("InputID1_Bool")
        End Sub

        Public Function AddInputID1_BoolRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Return Me.AddInputIDRow(ID, Description)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputID1_BoolDataTable()
        End Function
    End Class

    Public Class InputID2_BoolDataTable
        Inherits InputIDDataTable

        Public Sub New()
            MyBase.New("InputID2_Bool")
        End Sub

        Public Function AddInputID2_BoolRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Return Me.AddInputIDRow(ID, Description)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputID2_BoolDataTable()
        End Function
    End Class

    Public Class InputID3_BoolDataTable
        Inherits InputIDDataTable

        Public Sub New()
            MyBase.New("InputID3_Bool")
        End Sub

        Public Function AddInputID3_BoolRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Return Me.AddInputIDRow(ID, Description)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputID3_BoolDataTable()
        End Function
    End Class

    Public Class InputID1_IntDataTable
        Inherits InputIDDataTable

        Public Sub New()
            MyBase.New("InputID1_Int")
        End Sub

        Public Function AddInputID1_IntRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Return Me.AddInputIDRow(ID, Description)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputID1_IntDataTable()
        End Function
    End Class

    Public Class InputID2_IntDataTable
        Inherits InputIDDataTable

        Public Sub New()
            MyBase.New("InputID2_Int")
        End Sub

        Public Function AddInputID2_IntRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Return Me.AddInputIDRow(ID, Description)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputID2_IntDataTable()
        End Function
    End Class

    Public Class InputID3_IntDataTable
        Inherits InputIDDataTable

        Public Sub New()
            MyBase.New("InputID3_Int")
        End Sub

        Public Function AddInputID3_IntRow(ByVal ID As Integer, ByVal Description As String) As InputIDRow
            Return Me.AddInputIDRow(ID, Description)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InputID3_IntDataTable()
        End Function
    End Class

End Class
