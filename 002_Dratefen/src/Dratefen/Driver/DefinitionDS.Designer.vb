Option Strict Off
Option Explicit On

Namespace Dratefen.Driver
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DefinitionDS"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Partial Public Class DefinitionDS
    Inherits Global.System.Data.DataSet
    
    Private tableElencoTipoPLC As ElencoTipoPLCDataTable
    
    Private tableElencoArea As ElencoAreaDataTable
    
    Private tableTipoDati As TipoDatiDataTable
    
    Private tableElencoTipoDati As ElencoTipoDatiDataTable
    
    Private tableMainCodes As MainCodesDataTable
    
    Private tableSubCodes As SubCodesDataTable
    
    Private relationElencoTipoDatiTipoDati As Global.System.Data.DataRelation
    
    Private relationElencoAreaTipoDati As Global.System.Data.DataRelation
    
    Private relationElencoTipoPLCTipoDati As Global.System.Data.DataRelation
    
    Private relationMainCodesSubCodes As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("ElencoTipoPLC")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoTipoPLCDataTable(ds.Tables("ElencoTipoPLC")))
            End If
            If (Not (ds.Tables("ElencoArea")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoAreaDataTable(ds.Tables("ElencoArea")))
            End If
            If (Not (ds.Tables("TipoDati")) Is Nothing) Then
                MyBase.Tables.Add(New TipoDatiDataTable(ds.Tables("TipoDati")))
            End If
            If (Not (ds.Tables("ElencoTipoDati")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoTipoDatiDataTable(ds.Tables("ElencoTipoDati")))
            End If
            If (Not (ds.Tables("MainCodes")) Is Nothing) Then
                MyBase.Tables.Add(New MainCodesDataTable(ds.Tables("MainCodes")))
            End If
            If (Not (ds.Tables("SubCodes")) Is Nothing) Then
                MyBase.Tables.Add(New SubCodesDataTable(ds.Tables("SubCodes")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ElencoTipoPLC() As ElencoTipoPLCDataTable
        Get
            Return Me.tableElencoTipoPLC
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ElencoArea() As ElencoAreaDataTable
        Get
            Return Me.tableElencoArea
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TipoDati() As TipoDatiDataTable
        Get
            Return Me.tableTipoDati
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ElencoTipoDati() As ElencoTipoDatiDataTable
        Get
            Return Me.tableElencoTipoDati
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MainCodes() As MainCodesDataTable
        Get
            Return Me.tableMainCodes
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property SubCodes() As SubCodesDataTable
        Get
            Return Me.tableSubCodes
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DefinitionDS = CType(MyBase.Clone, DefinitionDS)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("ElencoTipoPLC")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoTipoPLCDataTable(ds.Tables("ElencoTipoPLC")))
            End If
            If (Not (ds.Tables("ElencoArea")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoAreaDataTable(ds.Tables("ElencoArea")))
            End If
            If (Not (ds.Tables("TipoDati")) Is Nothing) Then
                MyBase.Tables.Add(New TipoDatiDataTable(ds.Tables("TipoDati")))
            End If
            If (Not (ds.Tables("ElencoTipoDati")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoTipoDatiDataTable(ds.Tables("ElencoTipoDati")))
            End If
            If (Not (ds.Tables("MainCodes")) Is Nothing) Then
                MyBase.Tables.Add(New MainCodesDataTable(ds.Tables("MainCodes")))
            End If
            If (Not (ds.Tables("SubCodes")) Is Nothing) Then
                MyBase.Tables.Add(New SubCodesDataTable(ds.Tables("SubCodes")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableElencoTipoPLC = CType(MyBase.Tables("ElencoTipoPLC"), ElencoTipoPLCDataTable)
        If (initTable = True) Then
            If (Not (Me.tableElencoTipoPLC) Is Nothing) Then
                Me.tableElencoTipoPLC.InitVars()
            End If
        End If
        Me.tableElencoArea = CType(MyBase.Tables("ElencoArea"), ElencoAreaDataTable)
        If (initTable = True) Then
            If (Not (Me.tableElencoArea) Is Nothing) Then
                Me.tableElencoArea.InitVars()
            End If
        End If
        Me.tableTipoDati = CType(MyBase.Tables("TipoDati"), TipoDatiDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTipoDati) Is Nothing) Then
                Me.tableTipoDati.InitVars()
            End If
        End If
        Me.tableElencoTipoDati = CType(MyBase.Tables("ElencoTipoDati"), ElencoTipoDatiDataTable)
        If (initTable = True) Then
            If (Not (Me.tableElencoTipoDati) Is Nothing) Then
                Me.tableElencoTipoDati.InitVars()
            End If
        End If
        Me.tableMainCodes = CType(MyBase.Tables("MainCodes"), MainCodesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableMainCodes) Is Nothing) Then
                Me.tableMainCodes.InitVars()
            End If
        End If
        Me.tableSubCodes = CType(MyBase.Tables("SubCodes"), SubCodesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSubCodes) Is Nothing) Then
                Me.tableSubCodes.InitVars()
            End If
        End If
        Me.relationElencoTipoDatiTipoDati = Me.Relations("ElencoTipoDatiTipoDati")
        Me.relationElencoAreaTipoDati = Me.Relations("ElencoAreaTipoDati")
        Me.relationElencoTipoPLCTipoDati = Me.Relations("ElencoTipoPLCTipoDati")
        Me.relationMainCodesSubCodes = Me.Relations("MainCodesSubCodes")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Sub InitClass()
        Me.DataSetName = "DefinitionDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DefinitionDS.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableElencoTipoPLC = New ElencoTipoPLCDataTable()
        MyBase.Tables.Add(Me.tableElencoTipoPLC)
        Me.tableElencoArea = New ElencoAreaDataTable()
        MyBase.Tables.Add(Me.tableElencoArea)
        Me.tableTipoDati = New TipoDatiDataTable()
        MyBase.Tables.Add(Me.tableTipoDati)
        Me.tableElencoTipoDati = New ElencoTipoDatiDataTable()
        MyBase.Tables.Add(Me.tableElencoTipoDati)
        Me.tableMainCodes = New MainCodesDataTable()
        MyBase.Tables.Add(Me.tableMainCodes)
        Me.tableSubCodes = New SubCodesDataTable()
        MyBase.Tables.Add(Me.tableSubCodes)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("ElencoTipoDatiTipoDati", New Global.System.Data.DataColumn() {Me.tableElencoTipoDati.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTipoDati.IDTipoDatiColumn})
        Me.tableTipoDati.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ElencoAreaTipoDati", New Global.System.Data.DataColumn() {Me.tableElencoArea.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTipoDati.IDAreaColumn})
        Me.tableTipoDati.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ElencoTipoPLCTipoDati", New Global.System.Data.DataColumn() {Me.tableElencoTipoPLC.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTipoDati.IDTipoPLCColumn})
        Me.tableTipoDati.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("MainCodesSubCodes", New Global.System.Data.DataColumn() {Me.tableMainCodes.MainCodeColumn, Me.tableMainCodes.ProtocolColumn}, New Global.System.Data.DataColumn() {Me.tableSubCodes.MainCodeColumn, Me.tableSubCodes.ProtocolColumn})
        Me.tableSubCodes.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationElencoTipoDatiTipoDati = New Global.System.Data.DataRelation("ElencoTipoDatiTipoDati", New Global.System.Data.DataColumn() {Me.tableElencoTipoDati.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTipoDati.IDTipoDatiColumn}, False)
        Me.Relations.Add(Me.relationElencoTipoDatiTipoDati)
        Me.relationElencoAreaTipoDati = New Global.System.Data.DataRelation("ElencoAreaTipoDati", New Global.System.Data.DataColumn() {Me.tableElencoArea.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTipoDati.IDAreaColumn}, False)
        Me.Relations.Add(Me.relationElencoAreaTipoDati)
        Me.relationElencoTipoPLCTipoDati = New Global.System.Data.DataRelation("ElencoTipoPLCTipoDati", New Global.System.Data.DataColumn() {Me.tableElencoTipoPLC.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTipoDati.IDTipoPLCColumn}, False)
        Me.Relations.Add(Me.relationElencoTipoPLCTipoDati)
        Me.relationMainCodesSubCodes = New Global.System.Data.DataRelation("MainCodesSubCodes", New Global.System.Data.DataColumn() {Me.tableMainCodes.MainCodeColumn, Me.tableMainCodes.ProtocolColumn}, New Global.System.Data.DataColumn() {Me.tableSubCodes.MainCodeColumn, Me.tableSubCodes.ProtocolColumn}, False)
        Me.Relations.Add(Me.relationMainCodesSubCodes)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeElencoTipoPLC() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeElencoArea() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeTipoDati() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeElencoTipoDati() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeMainCodes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeSubCodes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DefinitionDS = New DefinitionDS()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class ElencoTipoPLCDataTable
        Inherits Global.System.Data.TypedTableBase(Of ElencoTipoPLCRow)

        Private columnID As Global.System.Data.DataColumn

        Private columnNome As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "ElencoTipoPLC"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As ElencoTipoPLCRow
            Get
                Return CType(Me.Rows(index), ElencoTipoPLCRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event ElencoTipoPLCRowChanging As ElencoTipoPLCRowChangeEventHandler

    End Class

End Class
End Namespace
