' Two typed tables nested in the dsConstants DataSet, StrParityDataTable and
' GraphDurationsDataTable, each hold rows made of a non-null integer ID and a non-null string
' Nome. The base table's NewRow is routed through NewRowFromBuilder, so every row it creates is
' the typed row class, and rows are added either whole or from an ID/Nome pair. InitClass builds
' the column fields when a table is constructed, and InitVars rebinds them after cloning or
' deserialization, because the base class copies columns but not these fields. Row change and
' delete notifications are passed to the base handler first and then re-raised as typed events.
' GetTypedTableSchema describes the table for XML serialization and adds the DataSet schema to the
' caller's set only when no byte-identical copy is already there.
Option Strict Off
Option Explicit On

Imports System


Namespace ZNET.DataRec
Partial Public Class dsConstants
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StrParityDataTable
        Inherits Global.System.Data.TypedTableBase(Of StrParityRow)
        
        ''' <summary>
        ''' Raised from OnRowDeleting after the base handler, while the row is still being deleted;
        ''' StrParityRowDeleted follows once the deletion is done.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event StrParityRowDeleting As StrParityRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event StrParityRowDeleted As StrParityRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddStrParityRow(ByVal row As StrParityRow)
            ' The base collection refuses a row that already belongs to this or another table, so
            ' pass a row from NewStrParityRow that has not been added yet.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddStrParityRow(ByVal ID As Integer, ByVal Nome As String) As StrParityRow
            ' NewRow reaches NewRowFromBuilder, which always builds a StrParityRow, so this cast
            ' holds.
            Dim rowStrParityRow As StrParityRow = CType(Me.NewRow,StrParityRow)
            ' Values are placed by position, in the column order InitClass uses:
            ' AddStrParityRow(3, "x") puts 3 in ID and "x" in Nome.
            Dim columnValuesArray() As Object = New Object() {ID, Nome}
            rowStrParityRow.ItemArray = columnValuesArray
            ' Adding raises RowChanging and RowChanged with action Add, which the overrides below
            ' re-raise as the typed events.
            Me.Rows.Add(rowStrParityRow)
            Return rowStrParityRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone copies the schema into an instance from CreateInstance, so the cast
            ' holds; the copy's column fields are still unset, and InitVars binds them to the
            ' copy's own columns.
            Dim cln As StrParityDataTable = CType(MyBase.Clone,StrParityDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls this when it needs an empty table of the same kind, as in
            ' Clone, so returning the typed class keeps that cast valid.
            Return New StrParityDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Looks columns up by name in the existing collection; a missing name leaves the field
            ' Nothing instead of throwing.
            Me.columnID = MyBase.Columns("ID")
            Me.columnNome = MyBase.Columns("Nome")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Column order here sets the ItemArray positions used by AddStrParityRow: ID at 0,
            ' Nome at 1.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            ' Both columns reject DBNull, so a row lacking either value cannot be added.
            Me.columnID.AllowDBNull = false
            Me.columnNome.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewStrParityRow() As StrParityRow
            Return CType(Me.NewRow,StrParityRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row the base table creates passes through here, which is why the casts to
            ' StrParityRow elsewhere are valid.
            Return New StrParityRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class which row type to use when it builds typed row arrays.
            Return GetType(StrParityRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Calling the base first lets subscribers to the plain RowChanged event run before
            ' subscribers to the typed event.
            MyBase.OnRowChanged(e)
            ' e.Action carries what happened to the row, such as Add, Change or Commit, unchanged
            ' into the typed event.
            RaiseEvent StrParityRowChanged(Me, New StrParityRowChangeEvent(CType(e.Row,StrParityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Raised before the change is applied, so handlers see the row's values as they were
            ' before it.
            RaiseEvent StrParityRowChanging(Me, New StrParityRowChangeEvent(CType(e.Row,StrParityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' Reached after the base deletion handling; the row passed along is already in the
            ' Deleted state.
            RaiseEvent StrParityRowDeleted(Me, New StrParityRowChangeEvent(CType(e.Row,StrParityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent StrParityRowDeleting(Me, New StrParityRowChangeEvent(CType(e.Row,StrParityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveStrParityRow(ByVal row As StrParityRow)
            ' Rows.Remove deletes the row and accepts that deletion for it at once, so it leaves
            ' the table instead of staying as a Deleted row for a later update.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The returned type accepts any elements from the XML Schema namespace followed by one
            ' diffgram element, and carries fixed attributes naming the DataSet namespace and this
            ' table's type name.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dsConstants is built only to read its Namespace and its serializable schema.
            Dim ds As dsConstants = New dsConstants()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how an unbounded maximum occurrence is expressed here, so any
            ' number of schema elements may appear.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one diffgram element is expected.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "StrParityDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Checked against the caller's set below so the same DataSet schema is not added
            ' twice.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already holds schemas for the same target namespace is a byte
            ' comparison needed; otherwise the schema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written once into s1 and reused for comparison against
                    ' every candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for each candidate, so it is emptied first; leftover bytes
                        ' from a longer earlier schema would otherwise spoil the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different lengths cannot match, so the byte loop runs only
                        ' for equal lengths.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads one byte from each stream per step and stops at the first
                            ' difference or at the end of s1: with lengths of 10 and a mismatch at
                            ' the fourth byte, s1.Position ends at 4.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Position equal to Length means every byte matched, so an identical
                            ' schema is present and the type returns without adding anything.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit, including the early
                    ' Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema for the namespace exists or none matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class GraphDurationsDataTable
        Inherits Global.System.Data.TypedTableBase(Of GraphDurationsRow)
        
        ''' <summary>
        ''' Set by InitClass for a new table or by InitVars after cloning or deserialization, and
        ''' exposed through IDColumn.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnNome As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            ' The table name is set before InitClass builds the ID and Nome columns between
            ' BeginInit and EndInit.
            MyBase.New
            Me.TableName = "GraphDurations"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source overrides its
            ' DataSet's value, leaving inherited values inherited.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through ToString, so two cultures with the same name count as
            ' equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns and rows from the serialized data, and
            ' InitVars then binds the column fields to those restored columns.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted that have not yet been accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As GraphDurationsRow
            Get
                ' The index is zero-based; an index outside 0 to Count - 1 throws from the Rows
                ' collection.
                Return CType(Me.Rows(index),GraphDurationsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised before a row change is applied, after the base OnRowChanging has run.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event GraphDurationsRowChanging As GraphDurationsRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event GraphDurationsRowChanged As GraphDurationsRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event GraphDurationsRowDeleting As GraphDurationsRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event GraphDurationsRowDeleted As GraphDurationsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddGraphDurationsRow(ByVal row As GraphDurationsRow)
            ' The row must come from NewGraphDurationsRow and not yet belong to any table, or the
            ' base collection rejects it.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddGraphDurationsRow(ByVal ID As Integer, ByVal Nome As String) As GraphDurationsRow
            ' The cast is valid because NewRow always goes through NewRowFromBuilder below.
            Dim rowGraphDurationsRow As GraphDurationsRow = CType(Me.NewRow,GraphDurationsRow)
            ' ID goes to position 0 and Nome to position 1, matching the column order in
            ' InitClass.
            Dim columnValuesArray() As Object = New Object() {ID, Nome}
            rowGraphDurationsRow.ItemArray = columnValuesArray
            ' Adding fires the Add notifications that OnRowChanging and OnRowChanged turn into the
            ' typed events.
            Me.Rows.Add(rowGraphDurationsRow)
            Return rowGraphDurationsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base clone is created through CreateInstance, and InitVars then points the
            ' column fields at the copy's columns rather than leaving them Nothing.
            Dim cln As GraphDurationsDataTable = CType(MyBase.Clone,GraphDurationsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Used by the base class wherever an empty table of this type is needed, including
            ' Clone.
            Return New GraphDurationsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Name lookups return Nothing for an absent column, so a table lacking ID or Nome ends
            ' with a Nothing field here.
            Me.columnID = MyBase.Columns("ID")
            Me.columnNome = MyBase.Columns("Nome")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Both columns are created and added in a fixed order, then marked as refusing DBNull.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            Me.columnID.AllowDBNull = false
            Me.columnNome.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewGraphDurationsRow() As GraphDurationsRow
            ' Returns a detached row; it joins the table only after AddGraphDurationsRow.
            Return CType(Me.NewRow,GraphDurationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Single point where GraphDurationsRow objects are built for this table.
            Return New GraphDurationsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Lets the base class create arrays of the typed row class.
            Return GetType(GraphDurationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Plain RowChanged subscribers are notified through the base call before typed
            ' subscribers.
            RaiseEvent GraphDurationsRowChanged(Me, New GraphDurationsRowChangeEvent(CType(e.Row,GraphDurationsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' The typed event carries the same row and action as the base notification, before the
            ' change takes effect.
            RaiseEvent GraphDurationsRowChanging(Me, New GraphDurationsRowChangeEvent(CType(e.Row,GraphDurationsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' By this point the row has been marked Deleted.
            RaiseEvent GraphDurationsRowDeleted(Me, New GraphDurationsRowChangeEvent(CType(e.Row,GraphDurationsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised while the row is still being deleted, ahead of GraphDurationsRowDeleted.
            RaiseEvent GraphDurationsRowDeleting(Me, New GraphDurationsRowChangeEvent(CType(e.Row,GraphDurationsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveGraphDurationsRow(ByVal row As GraphDurationsRow)
            ' Removal deletes the row and accepts that deletion immediately, so no Deleted row
            ' remains to be sent in a later update.
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
End Namespace
