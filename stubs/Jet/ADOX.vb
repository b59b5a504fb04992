' Stand-in for ADOX's Catalog, the part of the Jet engine that creates a database file (see OleDb.vb beside it):
' only what Project.creaFileDati calls through CreateObject("ADOX.Catalog"). The file it makes is an SQLite file.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Namespace Global.ADOX

    <ProgId("ADOX.Catalog")>
    Friend Class Catalog

        Private mConn As OleDbConnection

        ''' <summary>
        ''' Creates the empty database file the Jet connection string names and leaves it open on ActiveConnection.
        ''' </summary>
        Public Function Create(ByVal connectionString As String) As Object
            mConn = New OleDbConnection(connectionString)
            mConn.Open()
            Return mConn
        End Function

        Public ReadOnly Property ActiveConnection As Object
            Get
                Return mConn
            End Get
        End Property
    End Class

End Namespace
