Option Strict Off
Option Explicit On

Namespace ZNET.DataRec
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataRecDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataRecDS
    Inherits Global.System.Data.DataSet
    
    Private tableChannels As ChannelsDataTable
    
    Private tableUdM As UdMDataTable
    
    Private tableDataType As DataTypeDataTable
    
    Private tableRegisterType As RegisterTypeDataTable
    
    Private tablePages As PagesDataTable
    
    Private tableChannelPage As ChannelPageDataTable
    
    Private tableCalib As CalibDataTable
    
    Private tableChannelCalib As ChannelCalibDataTable
    
    Private tableConnection As ConnectionDataTable
    
    Private relationDataType_Channels As Global.System.Data.DataRelation
    
    Private relationChannelsRegisterType As Global.System.Data.DataRelation
    
    Private relationUdM_Channels As Global.System.Data.DataRelation
    
    Private relationPagesChannelPage As Global.System.Data.DataRelation
    
    Private relationChannelsChannelPage As Global.System.Data.DataRelation
    
    Private relationCalib_ChannelCalib As Global.System.Data.DataRelation
    
    Private relationChannels_ChannelCalib As Global.System.Data.DataRelation
    
    Private relationConnection_Channels As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Channels")) Is Nothing) Then
                MyBase.Tables.Add(New ChannelsDataTable(ds.Tables("Channels")))
            End If
            If (Not (ds.Tables("UdM")) Is Nothing) Then
                MyBase.Tables.Add(New UdMDataTable(ds.Tables("UdM")))
            End If
            If (Not (ds.Tables("DataType")) Is Nothing) Then
                MyBase.Tables.Add(New DataTypeDataTable(ds.Tables("DataType")))
            End If
            If (Not (ds.Tables("RegisterType")) Is Nothing) Then
                MyBase.Tables.Add(New RegisterTypeDataTable(ds.Tables("RegisterType")))
            End If
            If (Not (ds.Tables("Pages")) Is Nothing) Then
                MyBase.Tables.Add(New PagesDataTable(ds.Tables("Pages")))
            End If
            If (Not (ds.Tables("ChannelPage")) Is Nothing) Then
                MyBase.Tables.Add(New ChannelPageDataTable(ds.Tables("ChannelPage")))
            End If
            If (Not (ds.Tables("Calib")) Is Nothing) Then
                MyBase.Tables.Add(New CalibDataTable(ds.Tables("Calib")))
            End If
            If (Not (ds.Tables("ChannelCalib")) Is Nothing) Then
                MyBase.Tables.Add(New ChannelCalibDataTable(ds.Tables("ChannelCalib")))
            End If
            If (Not (ds.Tables("Connection")) Is Nothing) Then
                MyBase.Tables.Add(New ConnectionDataTable(ds.Tables("Connection")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Channels() As ChannelsDataTable
        Get
            Return Me.tableChannels
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UdM() As UdMDataTable
        Get
            Return Me.tableUdM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataType() As DataTypeDataTable
        Get
            Return Me.tableDataType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RegisterType() As RegisterTypeDataTable
        Get
            Return Me.tableRegisterType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Pages() As PagesDataTable
        Get
            Return Me.tablePages
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ChannelPage() As ChannelPageDataTable
        Get
            Return Me.tableChannelPage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Calib() As CalibDataTable
        Get
            Return Me.tableCalib
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ChannelCalib() As ChannelCalibDataTable
        Get
            Return Me.tableChannelCalib
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataRecDS = CType(MyBase.Clone,DataRecDS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Channels")) Is Nothing) Then
                MyBase.Tables.Add(New ChannelsDataTable(ds.Tables("Channels")))
            End If
            If (Not (ds.Tables("UdM")) Is Nothing) Then
                MyBase.Tables.Add(New UdMDataTable(ds.Tables("UdM")))
            End If
            If (Not (ds.Tables("DataType")) Is Nothing) Then
                MyBase.Tables.Add(New DataTypeDataTable(ds.Tables("DataType")))
            End If
            If (Not (ds.Tables("RegisterType")) Is Nothing) Then
                MyBase.Tables.Add(New RegisterTypeDataTable(ds.Tables("RegisterType")))
            End If
            If (Not (ds.Tables("Pages")) Is Nothing) Then
                MyBase.Tables.Add(New PagesDataTable(ds.Tables("Pages")))
            End If
            If (Not (ds.Tables("ChannelPage")) Is Nothing) Then
                MyBase.Tables.Add(New ChannelPageDataTable(ds.Tables("ChannelPage")))
            End If
            If (Not (ds.Tables("Calib")) Is Nothing) Then
                MyBase.Tables.Add(New CalibDataTable(ds.Tables("Calib")))
            End If
            If (Not (ds.Tables("ChannelCalib")) Is Nothing) Then
                MyBase.Tables.Add(New ChannelCalibDataTable(ds.Tables("ChannelCalib")))
            End If
            If (Not (ds.Tables("Connection")) Is Nothing) Then
                MyBase.Tables.Add(New ConnectionDataTable(ds.Tables("Connection")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableChannels = CType(MyBase.Tables("Channels"),ChannelsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChannels) Is Nothing) Then
                Me.tableChannels.InitVars
            End If
        End If
        Me.tableUdM = CType(MyBase.Tables("UdM"),UdMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUdM) Is Nothing) Then
                Me.tableUdM.InitVars
            End If
        End If
        Me.tableDataType = CType(MyBase.Tables("DataType"),DataTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataType) Is Nothing) Then
                Me.tableDataType.InitVars
            End If
        End If
        Me.tableRegisterType = CType(MyBase.Tables("RegisterType"),RegisterTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRegisterType) Is Nothing) Then
                Me.tableRegisterType.InitVars
            End If
        End If
        Me.tablePages = CType(MyBase.Tables("Pages"),PagesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePages) Is Nothing) Then
                Me.tablePages.InitVars
            End If
        End If
        Me.tableChannelPage = CType(MyBase.Tables("ChannelPage"),ChannelPageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChannelPage) Is Nothing) Then
                Me.tableChannelPage.InitVars
            End If
        End If
        Me.tableCalib = CType(MyBase.Tables("Calib"),CalibDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCalib) Is Nothing) Then
                Me.tableCalib.InitVars
            End If
        End If
        Me.tableChannelCalib = CType(MyBase.Tables("ChannelCalib"),ChannelCalibDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChannelCalib) Is Nothing) Then
                Me.tableChannelCalib.InitVars
            End If
        End If
        Me.tableConnection = CType(MyBase.Tables("Connection"),ConnectionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConnection) Is Nothing) Then
                Me.tableConnection.InitVars
            End If
        End If
        Me.relationDataType_Channels = Me.Relations("DataType_Channels")
        Me.relationChannelsRegisterType = Me.Relations("ChannelsRegisterType")
        Me.relationUdM_Channels = Me.Relations("UdM_Channels")
        Me.relationPagesChannelPage = Me.Relations("PagesChannelPage")
        Me.relationChannelsChannelPage = Me.Relations("ChannelsChannelPage")
        Me.relationCalib_ChannelCalib = Me.Relations("Calib_ChannelCalib")
        Me.relationChannels_ChannelCalib = Me.Relations("Channels_ChannelCalib")
        Me.relationConnection_Channels = Me.Relations("Connection_Channels")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataRecDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataRecDS.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("it-IT")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableChannels = New ChannelsDataTable()
        MyBase.Tables.Add(Me.tableChannels)
        Me.tableUdM = New UdMDataTable()
        MyBase.Tables.Add(Me.tableUdM)
        Me.tableDataType = New DataTypeDataTable()
        MyBase.Tables.Add(Me.tableDataType)
        Me.tableRegisterType = New RegisterTypeDataTable()
        MyBase.Tables.Add(Me.tableRegisterType)
        Me.tablePages = New PagesDataTable()
        MyBase.Tables.Add(Me.tablePages)
        Me.tableChannelPage = New ChannelPageDataTable()
        MyBase.Tables.Add(Me.tableChannelPage)
        Me.tableCalib = New CalibDataTable()
        MyBase.Tables.Add(Me.tableCalib)
        Me.tableChannelCalib = New ChannelCalibDataTable()
        MyBase.Tables.Add(Me.tableChannelCalib)
        Me.tableConnection = New ConnectionDataTable()
        MyBase.Tables.Add(Me.tableConnection)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("DataType_Channels", New Global.System.Data.DataColumn() {Me.tableDataType.IDDataTypeColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDDataTypeColumn})
        Me.tableChannels.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.None
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ChannelsRegisterType", New Global.System.Data.DataColumn() {Me.tableRegisterType.IDRegisterTypeColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDRegisterTypeColumn})
        Me.tableChannels.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("UdM_Channels", New Global.System.Data.DataColumn() {Me.tableUdM.IDUdMColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDUdMColumn})
        Me.tableChannels.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.None
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("PagesChannelPage", New Global.System.Data.DataColumn() {Me.tablePages.IDPageColumn}, New Global.System.Data.DataColumn() {Me.tableChannelPage.IDPageColumn})
        Me.tableChannelPage.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ChannelsChannelPage", New Global.System.Data.DataColumn() {Me.tableChannels.IDChannelColumn}, New Global.System.Data.DataColumn() {Me.tableChannelPage.IDChannelColumn})
        Me.tableChannelPage.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationDataType_Channels = New Global.System.Data.DataRelation("DataType_Channels", New Global.System.Data.DataColumn() {Me.tableDataType.IDDataTypeColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDDataTypeColumn}, false)
        Me.Relations.Add(Me.relationDataType_Channels)
        Me.relationChannelsRegisterType = New Global.System.Data.DataRelation("ChannelsRegisterType", New Global.System.Data.DataColumn() {Me.tableRegisterType.IDRegisterTypeColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDRegisterTypeColumn}, false)
        Me.Relations.Add(Me.relationChannelsRegisterType)
        Me.relationUdM_Channels = New Global.System.Data.DataRelation("UdM_Channels", New Global.System.Data.DataColumn() {Me.tableUdM.IDUdMColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDUdMColumn}, false)
        Me.Relations.Add(Me.relationUdM_Channels)
        Me.relationPagesChannelPage = New Global.System.Data.DataRelation("PagesChannelPage", New Global.System.Data.DataColumn() {Me.tablePages.IDPageColumn}, New Global.System.Data.DataColumn() {Me.tableChannelPage.IDPageColumn}, false)
        Me.Relations.Add(Me.relationPagesChannelPage)
        Me.relationChannelsChannelPage = New Global.System.Data.DataRelation("ChannelsChannelPage", New Global.System.Data.DataColumn() {Me.tableChannels.IDChannelColumn}, New Global.System.Data.DataColumn() {Me.tableChannelPage.IDChannelColumn}, false)
        Me.Relations.Add(Me.relationChannelsChannelPage)
        Me.relationCalib_ChannelCalib = New Global.System.Data.DataRelation("Calib_ChannelCalib", New Global.System.Data.DataColumn() {Me.tableCalib.IDCalibColumn}, New Global.System.Data.DataColumn() {Me.tableChannelCalib.IDCalibColumn}, false)
        Me.Relations.Add(Me.relationCalib_ChannelCalib)
        Me.relationChannels_ChannelCalib = New Global.System.Data.DataRelation("Channels_ChannelCalib", New Global.System.Data.DataColumn() {Me.tableChannels.IDChannelColumn}, New Global.System.Data.DataColumn() {Me.tableChannelCalib.IDChannelColumn}, false)
        Me.Relations.Add(Me.relationChannels_ChannelCalib)
        Me.relationConnection_Channels = New Global.System.Data.DataRelation("Connection_Channels", New Global.System.Data.DataColumn() {Me.tableConnection.IDConnectionColumn}, New Global.System.Data.DataColumn() {Me.tableChannels.IDConnectionColumn}, false)
        Me.Relations.Add(Me.relationConnection_Channels)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeChannels() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeUdM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDataType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRegisterType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePages() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeChannelPage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeCalib() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeChannelCalib() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataRecDS = New DataRecDS()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ChannelsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ChannelsRow)
        
        Private columnIDChannel As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnSlaveNumber As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnBit As Global.System.Data.DataColumn
        
        Private columnEnabled As Global.System.Data.DataColumn
        
        Private columnIDDataType As Global.System.Data.DataColumn
        
        Private columnIDUdM As Global.System.Data.DataColumn
        
        Private columnISIng As Global.System.Data.DataColumn
        
        Private columnISTec As Global.System.Data.DataColumn
        
        Private columnFSIng As Global.System.Data.DataColumn
        
        Private columnFSTec As Global.System.Data.DataColumn
        
        Private columnISFormula As Global.System.Data.DataColumn
        
        Private columnFormula As Global.System.Data.DataColumn
        
        Private columnIDRegisterType As Global.System.Data.DataColumn
        
        Private columnModuleNumber As Global.System.Data.DataColumn
        
        Private columnVariableNumber As Global.System.Data.DataColumn
        
        Private columnDecimals As Global.System.Data.DataColumn
        
        Private columnColor As Global.System.Data.DataColumn
        
        Private columnAlarmEnabled As Global.System.Data.DataColumn
        
        Private columnInverted As Global.System.Data.DataColumn
        
        Private columnHighHigh As Global.System.Data.DataColumn
        
        Private columnHigh As Global.System.Data.DataColumn
        
        Private columnLow As Global.System.Data.DataColumn
        
        Private columnLowLow As Global.System.Data.DataColumn
        
        Private columnOutputChannel As Global.System.Data.DataColumn
        
        Private columnOutputDelay As Global.System.Data.DataColumn
        
        Private columnOutputRetain As Global.System.Data.DataColumn
        
        Private columnOutputEnable As Global.System.Data.DataColumn
        
        Private columnOutputAlarmType As Global.System.Data.DataColumn
        
        Private columnSwapWord As Global.System.Data.DataColumn
        
        Private columnCalibM As Global.System.Data.DataColumn
        
        Private columnCalibQ As Global.System.Data.DataColumn
        
        Private columnBloccoMax As Global.System.Data.DataColumn
        
        Private columnTag As Global.System.Data.DataColumn
        
        Private columnDataCalibrazione As Global.System.Data.DataColumn
        
        Private columnToDatabase As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Channels"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ChannelsRowChanging As ChannelsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ChannelsRowChanged As ChannelsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ChannelsRowDeleting As ChannelsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ChannelsRowDeleted As ChannelsRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
