Option Strict Off
Option Explicit On

Namespace DS
Partial Public Class DsVariabili

    ''' <summary>
    ''' The publishing columns of the older configurator's variable screens (frmVariables, frmVariablesPLC):
    ''' OPC read group, IsaGraf, network address, Movicon, flash and public. InitClass adds them after the
    ''' program's columns, whose positions stay as they are.
    ''' </summary>
    Partial Public Class VarTableDataTable

        ''' <summary>
        ''' Order matters here: AddVarTableRow fills these six columns by position, as elements 19
        ''' to 24 of its 25-element array, so reordering them or inserting a column shifts every
        ''' value after it.
        ''' </summary>
        Private Sub InitClassPubblicazione()
            MyBase.Columns.Add("GruppoLetturaOPC", GetType(Integer))
            MyBase.Columns.Add("IsIsaGraf", GetType(Boolean))
            MyBase.Columns.Add("NetworkAddress", GetType(Integer))
            MyBase.Columns.Add("IsMovicon", GetType(Boolean))
            MyBase.Columns.Add("Flash", GetType(Boolean))
            MyBase.Columns.Add("IsPublic", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' A row in the older screens' argument order: IsPlcIni fills Enabled, IsInputIsaGraf fills IsInput.
        ''' </summary>
        Public Overloads Function AddVarTableRow(ByVal Modulo As String, ByVal IsPlcIni As Boolean, ByVal Indirizzo As String, ByVal ID As String, ByVal TipoDato As String, ByVal Nome As String, ByVal Descrizione As String, ByVal IsOPC As Boolean, ByVal GruppoLetturaOPC As Integer, ByVal IsIsaGraf As Boolean, ByVal NetworkAddress As Integer, ByVal IsInputIsaGraf As Boolean, ByVal IsMovicon As Boolean, ByVal Scaled As Boolean, ByVal ISIng As Double, ByVal FSIng As Double, ByVal ISTec As Double, ByVal FSTec As Double, ByVal Retain As Boolean, ByVal Flash As Boolean, ByVal IsPublic As Boolean, ByVal UdM As String) As VarTableRow
            ' Values are set by position through ItemArray, not by name, so the argument order
            ' differs from the array order. GruppoLetturaOPC, the ninth argument, lands at index
            ' 19, and IsInputIsaGraf, the twelfth, lands at index 9. Each Nothing entry (indexes
            ' 8, 17 and 18) leaves that column at its default value.
            Dim rowVarTableRow As VarTableRow = CType(Me.NewRow, VarTableRow)
            Dim columnValuesArray() As Object = New Object() {Modulo, IsPlcIni, Indirizzo, ID, TipoDato, Nome, Descrizione, IsOPC, Nothing, IsInputIsaGraf, Scaled, ISIng, FSIng, ISTec, FSTec, Retain, UdM, Nothing, Nothing, GruppoLetturaOPC, IsIsaGraf, NetworkAddress, IsMovicon, Flash, IsPublic}
            rowVarTableRow.ItemArray = columnValuesArray
            ' NewRow only builds a detached row. It becomes part of the table, and is checked
            ' against the table's constraints, only when Rows.Add runs.
            Me.Rows.Add(rowVarTableRow)
            Return rowVarTableRow
        End Function
    End Class

    Partial Public Class VarTableRow

        ''' <summary>
        ''' Each getter casts the stored value with CType, so reading a column that holds DBNull
        ''' throws InvalidCastException instead of returning 0 or False. That happens on a row whose
        ''' publishing columns were never set, because these columns are added with no default
        ''' value.
        ''' </summary>
        Public ReadOnly Property GruppoLetturaOPC() As Integer
            Get
                Return CType(Me("GruppoLetturaOPC"), Integer)
            End Get
        End Property

        Public ReadOnly Property IsIsaGraf() As Boolean
            Get
                Return CType(Me("IsIsaGraf"), Boolean)
            End Get
        End Property

        Public ReadOnly Property NetworkAddress() As Integer
            Get
                Return CType(Me("NetworkAddress"), Integer)
            End Get
        End Property

        Public ReadOnly Property IsMovicon() As Boolean
            Get
                Return CType(Me("IsMovicon"), Boolean)
            End Get
        End Property

        Public ReadOnly Property Flash() As Boolean
            Get
                Return CType(Me("Flash"), Boolean)
            End Get
        End Property

        Public ReadOnly Property IsPublic() As Boolean
            Get
                Return CType(Me("IsPublic"), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The publishing columns of the older screens' bit table: OPC read group, network address, public, Movicon.
    ''' </summary>
    Partial Public Class VarDigitalDataTable

        ''' <summary>
        ''' The same position rule holds here with a different order: AddVarDigitalRow fills these
        ''' four columns as elements 10 to 13 of its 14-element array, with IsPublic before
        ''' IsMovicon, unlike the variable table.
        ''' </summary>
        Private Sub InitClassPubblicazione()
            MyBase.Columns.Add("GruppoLetturaOPC", GetType(Integer))
            MyBase.Columns.Add("NetworkAddress", GetType(Integer))
            MyBase.Columns.Add("IsPublic", GetType(Boolean))
            MyBase.Columns.Add("IsMovicon", GetType(Boolean))
        End Sub

        Public Overloads Function AddVarDigitalRow(ByVal Modulo As String, ByVal Enable As Boolean, ByVal ID As String, ByVal Variabile As String, ByVal Indirizzo As String, ByVal Nome As String, ByVal Descrizione As String, ByVal Bit As Long, ByVal IsOPC As Boolean, ByVal GruppoLetturaOPC As Integer, ByVal NetworkAddress As Integer, ByVal IsPublic As Boolean, ByVal IsMovicon As Boolean) As VarDigitalRow
            Dim rowVarDigitalRow As VarDigitalRow = CType(Me.NewRow, VarDigitalRow)
            ' Here the arguments keep the column order. Only index 9, between IsOPC and
            ' GruppoLetturaOPC, is Nothing, so that column keeps its default value.
            Dim columnValuesArray() As Object = New Object() {Modulo, Enable, ID, Variabile, Indirizzo, Nome, Descrizione, Bit, IsOPC, Nothing, GruppoLetturaOPC, NetworkAddress, IsPublic, IsMovicon}
            rowVarDigitalRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVarDigitalRow)
            Return rowVarDigitalRow
        End Function
    End Class

    Partial Public Class VarDigitalRow

        ''' <summary>
        ''' As with the variable table's getters, reading a column that holds DBNull throws
        ''' InvalidCastException. That happens on a row whose publishing columns were never set.
        ''' </summary>
        Public ReadOnly Property GruppoLetturaOPC() As Integer
            Get
                Return CType(Me("GruppoLetturaOPC"), Integer)
            End Get
        End Property

        Public ReadOnly Property NetworkAddress() As Integer
            Get
                Return CType(Me("NetworkAddress"), Integer)
            End Get
        End Property

        Public ReadOnly Property IsPublic() As Boolean
            Get
                Return CType(Me("IsPublic"), Boolean)
            End Get
        End Property

        Public ReadOnly Property IsMovicon() As Boolean
            Get
                Return CType(Me("IsMovicon"), Boolean)
            End Get
        End Property
    End Class

End Class
End Namespace
