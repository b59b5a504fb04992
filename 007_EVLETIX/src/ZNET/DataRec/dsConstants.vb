' Defines a typed data set holding two small tables, SamplingTime and SavingTime, each with a
' required integer ID and a required string Nome. Each table builds its columns on construction
' through InitClass, or rebinds its cached column fields through InitVars after Clone or
' deserialization, because the base class restores the columns on those paths. Rows go in through
' the Add methods and out through Remove. Every insert, change and delete passes through the
' overridden On* hooks, which re-raise the base notification as an event carrying the typed row.
' GetTypedTableSchema publishes an XML schema for the table and registers the data set schema in
' the caller's schema set at most once.
Option Strict Off
Option Explicit On


Namespace ZNET.DataRec
Partial Public Class dsConstants
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SamplingTimeDataTable
        Inherits Global.System.Data.TypedTableBase(Of SamplingTimeRow)
        
        ''' <summary>
        ''' Cached reference to the ID column, filled by InitClass on construction or by InitVars
        ''' after Clone. Code that reads it before either has run sees Nothing.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached reference to the Nome column; it follows the same filling rules as columnID.
        ''' </summary>
        Private columnNome As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Raised after a row change is committed, but only when a handler is attached. The handler
        ''' receives the row already cast to SamplingTimeRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SamplingTimeRowChanged As SamplingTimeRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a row has been deleted, from OnRowDeleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SamplingTimeRowDeleted As SamplingTimeRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a delete completes. A handler that throws here stops the delete, because
        ''' the exception propagates out of the base deleting notification.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SamplingTimeRowDeleting As SamplingTimeRowChangeEventHandler
        
        ''' <summary>
        ''' Attaches an existing row. Rows.Add fires the changing and changed hooks below, and it
        ''' throws if the row already belongs to a table. It also throws if ID or Nome is still
        ''' null, because both columns refuse DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSamplingTimeRow(ByVal row As SamplingTimeRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and attaches a row in one call, and returns the attached row so the caller
        ''' can keep working with it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSamplingTimeRow(ByVal ID As Integer, ByVal Nome As String) As SamplingTimeRow
            Dim rowSamplingTimeRow As SamplingTimeRow = CType(Me.NewRow,SamplingTimeRow)
            ' Values must follow the column order set in InitClass: ID first, then Nome. For
            ' example, AddSamplingTimeRow(3, "x") produces ItemArray {3, "x"}, so row.ID is 3 and
            ' row.Nome is "x".
            Dim columnValuesArray() As Object = New Object() {ID, Nome}
            ' Values are assigned while the row is still detached, so the non-null rules on ID and
            ' Nome are checked once, when Rows.Add runs.
            rowSamplingTimeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSamplingTimeRow)
            Return rowSamplingTimeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into an instance made by CreateInstance, so this
            ' cast holds. The copy's column fields stay empty until InitVars looks them up by
            ' name.
            Dim cln As SamplingTimeDataTable = CType(MyBase.Clone,SamplingTimeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Base Clone and Copy call this factory, so they return this typed table rather than a
            ' plain DataTable.
            Return New SamplingTimeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Looks the columns up by name in the existing collection. A table that lacks a column
            ' named ID or Nome leaves the matching field as Nothing instead of throwing.
            Me.columnID = MyBase.Columns("ID")
            Me.columnNome = MyBase.Columns("Nome")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' MappingType.Element writes each column as a child element when the table is
            ' serialized to XML.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            ' Both columns are mandatory. A row added or changed with a null ID or Nome raises
            ' NoNullAllowedException.
            Me.columnID.AllowDBNull = false
            Me.columnNome.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSamplingTimeRow() As SamplingTimeRow
            ' NewRow builds the row through NewRowFromBuilder, so the cast always succeeds. The
            ' row stays detached, with no values, until it is passed to AddSamplingTimeRow.
            Return CType(Me.NewRow,SamplingTimeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates is a SamplingTimeRow, which is what makes the casts in
            ' NewSamplingTimeRow and the event hooks valid.
            Return New SamplingTimeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports the row type to the base class so it can create typed row arrays.
            Return GetType(SamplingTimeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base notification runs first, so handlers of the untyped RowChanged event see
            ' the change before the typed event fires.
            MyBase.OnRowChanged(e)
            ' The event argument is only allocated when someone is listening; with no handler the
            ' typed event is skipped.
            If (Not (Me.SamplingTimeRowChangedEvent) Is Nothing) Then
                RaiseEvent SamplingTimeRowChanged(Me, New SamplingTimeRowChangeEvent(CType(e.Row,SamplingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is applied. e.Action tells handlers whether this is an add, a
            ' change or a commit.
            MyBase.OnRowChanging(e)
            If (Not (Me.SamplingTimeRowChangingEvent) Is Nothing) Then
                RaiseEvent SamplingTimeRowChanging(Me, New SamplingTimeRowChangeEvent(CType(e.Row,SamplingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By this point the row is in the Deleted state, so handlers reading its current
            ' values get an error; only original values remain readable.
            MyBase.OnRowDeleted(e)
            If (Not (Me.SamplingTimeRowDeletedEvent) Is Nothing) Then
                RaiseEvent SamplingTimeRowDeleted(Me, New SamplingTimeRowChangeEvent(CType(e.Row,SamplingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs while the row can still be read, which makes it the place for handlers that
            ' need the row's values before removal.
            MyBase.OnRowDeleting(e)
            If (Not (Me.SamplingTimeRowDeletingEvent) Is Nothing) Then
                RaiseEvent SamplingTimeRowDeleting(Me, New SamplingTimeRowChangeEvent(CType(e.Row,SamplingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSamplingTimeRow(ByVal row As SamplingTimeRow)
            ' Rows.Remove deletes the row and accepts that deletion at once. The row leaves the
            ' collection entirely, and no pending delete is left for a later database update.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes the table to XML serialization as a complex type. The type allows any number
        ''' of elements from the XML Schema namespace followed by one or more diffgram elements. Its
        ''' fixed attributes name the data set namespace and the table type. The data set's own
        ''' schema is added to xs only when no byte-identical copy is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway data set instance, used only to read the namespace and the serializable
            ' schema.
            Dim ds As dsConstants = New dsConstants()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 and MaxOccurs Decimal.MaxValue make the schema part optional and
            ' unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates content only when a matching schema is known and otherwise
            ' accepts it.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' At least one diffgram element is required, because the table's data travels in that
            ' format.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SamplingTimeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Several schemas can share one target namespace, so the namespace match alone does
            ' not prove that this schema is present; the bytes are compared below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The data set schema is written once and reused as the reference for every
                    ' candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for each candidate, so it is emptied first so that bytes
                        ' from the previous candidate cannot remain.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap first filter. Schemas of different length cannot
                        ' match, and the byte loop is skipped for them.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together and stops at the first unequal byte
                            ' or at the end of s1. For example, if the bytes differ at position 5,
                            ' the loop exits with s1.Position at 6, short of the length.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end means every byte matched. The identical schema is
                            ' already registered, so the method returns without adding a
                            ' duplicate.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Runs on both the early return and the normal exit, so the two memory streams
                    ' are closed either way.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no namespace match exists or no candidate matched byte for byte, so the
            ' schema is registered exactly once by this call.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SavingTimeDataTable
        Inherits Global.System.Data.TypedTableBase(Of SavingTimeRow)
        
        ''' <summary>
        ''' Same role as in SamplingTimeDataTable: the ID column reference, set by InitClass or by
        ''' InitVars.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Reference to the Nome column, kept in step with columnID by the same two methods.
        ''' </summary>
        Private columnNome As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds an empty table named SavingTime. InitClass runs between BeginInit and EndInit so
        ''' that the column setup is treated as a single initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SavingTime"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an untyped table but not its columns or rows.
        ''' table.DataSet is dereferenced, so the source table must belong to a data set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Only settings that differ from the data set are copied, so matching settings keep
            ' following the data set instead of being fixed on this table.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names rather than by reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization path. The base constructor restores the columns from info, so InitVars
        ''' must then rebind the cached fields; InitClass would add duplicate columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the cached field, which is Nothing until InitClass or InitVars has run.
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
        
        ''' <summary>
        ''' Hidden from design-time property browsing. It returns the number of rows in the
        ''' collection, including rows marked deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As SavingTimeRow
            Get
                ' The index follows the DataRowCollection order. An index outside 0 to Count - 1
                ' throws, and deleted rows are still returned.
                Return CType(Me.Rows(index),SavingTimeRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging, raised from OnRowChanging only when a handler is
        ''' attached.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SavingTimeRowChanging As SavingTimeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SavingTimeRowChanged As SavingTimeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SavingTimeRowDeleting As SavingTimeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SavingTimeRowDeleted As SavingTimeRowChangeEventHandler
        
        ''' <summary>
        ''' Same contract as AddSamplingTimeRow: the row must be detached and must have ID and Nome
        ''' set, or Rows.Add throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSavingTimeRow(ByVal row As SavingTimeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSavingTimeRow(ByVal ID As Integer, ByVal Nome As String) As SavingTimeRow
            Dim rowSavingTimeRow As SavingTimeRow = CType(Me.NewRow,SavingTimeRow)
            Dim columnValuesArray() As Object = New Object() {ID, Nome}
            rowSavingTimeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSavingTimeRow)
            Return rowSavingTimeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The cast relies on CreateInstance below, and InitVars then fills the clone's column
            ' fields, which would otherwise stay Nothing.
            Dim cln As SavingTimeDataTable = CType(MyBase.Clone,SavingTimeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SavingTimeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Name lookups, so a clone or deserialized table must keep the column names ID and
            ' Nome for these fields to be set.
            Me.columnID = MyBase.Columns("ID")
            Me.columnNome = MyBase.Columns("Nome")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Column order here fixes the positions used by ItemArray in AddSavingTimeRow: ID is 0
            ' and Nome is 1.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            ' With both columns marked non-null, a detached row from NewSavingTimeRow cannot be
            ' added until both values are assigned.
            Me.columnID.AllowDBNull = false
            Me.columnNome.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSavingTimeRow() As SavingTimeRow
            ' Returns a detached SavingTimeRow. Nothing is added to the table until
            ' AddSavingTimeRow is called.
            Return CType(Me.NewRow,SavingTimeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Guarantees that every row created here is a SavingTimeRow, which the casts in Item
            ' and the event hooks depend on.
            Return New SavingTimeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SavingTimeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Base first, then the typed event, and only when at least one handler is attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.SavingTimeRowChangedEvent) Is Nothing) Then
                RaiseEvent SavingTimeRowChanged(Me, New SavingTimeRowChangeEvent(CType(e.Row,SavingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws here aborts the pending change, because the exception leaves
            ' the base changing notification.
            MyBase.OnRowChanging(e)
            If (Not (Me.SavingTimeRowChangingEvent) Is Nothing) Then
                RaiseEvent SavingTimeRowChanging(Me, New SavingTimeRowChangeEvent(CType(e.Row,SavingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already in the Deleted state, so only its original values can be read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.SavingTimeRowDeletedEvent) Is Nothing) Then
                RaiseEvent SavingTimeRowDeleted(Me, New SavingTimeRowChangeEvent(CType(e.Row,SavingTimeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Last point at which handlers can read the row's current values before it is marked
            ' deleted.
            MyBase.OnRowDeleting(e)
            If (Not (Me.SavingTimeRowDeletingEvent) Is Nothing) Then
                RaiseEvent SavingTimeRowDeleting(Me, New SavingTimeRowChangeEvent(CType(e.Row,SavingTimeRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
End Namespace
