' Small OLE DB helpers for a Jet 4.0 database: a connection string around a quoted file path, the
' names of its user tables read from the schema, and a statement run on an already open connection
' without reading results.
Imports System.IO
Imports System.Data.OleDb

Namespace ZNET

    Friend Class FunzioniDB

        Public Shared Function GetTables(ByVal conn As OleDbConnection) As String()
            Dim dtTables As DataTable = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' With no matching tables the upper bound is -1, giving an empty array rather than
            ' Nothing.
            Dim listaTabelle(dtTables.Rows.Count - 1) As String
            For i As Integer = 0 To dtTables.Rows.Count - 1
                listaTabelle(i) = dtTables.Rows(i)("TABLE_NAME").ToString
            Next
            Return listaTabelle
        End Function

        Public Shared Function GetConnectionString(ByVal file As String) As String
            Return ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & file & "'")
        End Function

        Public Shared Sub EseguiComando(ByVal c As OleDbConnection, ByVal query As String)
            Dim cmd As New OleDbCommand
            cmd.CommandText = query
            cmd.Connection = c
            cmd.ExecuteNonQuery()
        End Sub
    End Class

End Namespace
