' Stand-in for the Jet engine (Microsoft.Jet.OLEDB.4.0), which can't be had here, and for the System.Data.OleDb
' classes that reach it, which Mono doesn't implement. Written from the callers in 001 (Project, FunzioniDB) and
' 016 (TrendControl, AlarmControl, Funzioni), with only the members they call. Each project links this file, so
' these Friend types are bound before System.Data's classes of the same name. The work is handed to SQLite
' (Mono.Data.Sqlite over Debian's libsqlite3): a recording file is an SQLite file under the .mdb name the code
' gives it. The Jet SQL of the callers is translated only as far as SQLite needs (JetSql below).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The schema rowsets GetOleDbSchemaTable knows: only the table list.
    ''' </summary>
    Friend NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As Guid = Guid.NewGuid()
    End Class

    ''' <summary>
    ''' A connection to the file named by "Data Source" in a Jet connection string (quoted or not); the other keys are
    ''' ignored. Opening a file that doesn't exist creates it, as ADOX's Catalog.Create does.
    ''' </summary>
    Friend Class OleDbConnection
        Implements IDisposable

        Private mConnectionString As String
        Private mConn As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            mConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If mConn Is Nothing Then Return ConnectionState.Closed
                Return mConn.State
            End Get
        End Property

        ''' <summary>
        ''' The open SQLite connection behind this one.
        ''' </summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return mConn
            End Get
        End Property

        Public Sub Open()
            Dim jet As New Common.DbConnectionStringBuilder()
            jet.ConnectionString = mConnectionString
            Dim csb As New SqliteConnectionStringBuilder()
            csb.DataSource = CStr(jet("Data Source"))
            mConn = New SqliteConnection(csb.ConnectionString)
            mConn.Open()
        End Sub

        Public Sub Close()
            If mConn IsNot Nothing Then mConn.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If mConn IsNot Nothing Then mConn.Dispose()
            mConn = Nothing
        End Sub

        Public Function GetSchema() As DataTable
            Return mConn.GetSchema()
        End Function

        ''' <summary>
        ''' The tables (type "TABLE") and views (type "VIEW") of the file, by name, with the TABLE_NAME and TABLE_TYPE
        ''' columns; the fourth restriction, when given, keeps one type. SQLite's own tables are left out, as Jet's
        ''' system tables are.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions() As Object) As DataTable
            Dim tipo As Object = Nothing
            If restrictions IsNot Nothing AndAlso restrictions.Length > 3 Then tipo = restrictions(3)
            Dim cmd As New SqliteCommand("SELECT name AS TABLE_NAME, upper(type) AS TABLE_TYPE FROM sqlite_master " &
                "WHERE type IN ('table', 'view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' AND (@tipo IS NULL OR upper(type) = @tipo) ORDER BY name", mConn)
            cmd.Parameters.AddWithValue("@tipo", tipo)
            Dim dt As New DataTable("Tables")
            Using da As New SqliteDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class

    Friend Class OleDbParameterCollection
        Inherits List(Of Object)

        ''' <summary>
        ''' As in OLE DB, the name is ignored: values are bound to the ? marks by position.
        ''' </summary>
        Public Sub AddWithValue(ByVal nome As String, ByVal valore As Object)
            Add(valore)
        End Sub
    End Class

    Friend Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ComandoSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The SQLite command for the translated text, on the open connection, with the parameters bound.
        ''' </summary>
        Friend Function ComandoSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(JetSql.Traduci(CommandText, Connection.Sqlite), Connection.Sqlite)
            For i As Integer = 0 To Parameters.Count - 1
                cmd.Parameters.AddWithValue("@p" & i, Parameters(i))
            Next
            Return cmd
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Friend Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Adds the rows of the query to dt. A closed connection is opened for the query and closed again, as
        ''' DbDataAdapter does. DateTime columns come back as Date, BIT ones as Boolean, FLOAT ones as Double.
        ''' </summary>
        Public Function Fill(ByVal dt As DataTable) As Integer
            Dim conn As OleDbConnection = SelectCommand.Connection
            Dim chiudi As Boolean = conn.State <> ConnectionState.Open
            If chiudi Then conn.Open()
            Try
                Using da As New SqliteDataAdapter(SelectCommand.ComandoSqlite())
                    Return da.Fill(dt)
                End Using
            Finally
                If chiudi Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Jet SQL to SQLite, as far as the callers need. Square brackets and CONSTRAINT ... PRIMARY KEY stand in SQLite
    ''' as they are. Outside quoted texts and bracketed names:
    ''' - a #month/day/year [h:m:s]# date literal becomes 'yyyy-MM-dd HH:mm:ss', so BETWEEN compares dates in order
    '''   and SQLite's DateTime columns read back as Date;
    ''' - in CREATE TABLE the STRING type becomes TEXT (SQLite would make numbers of texts that look like one);
    ''' - in a positional INSERT (no column list), a quoted number going into a FLOAT, INT or BIT column is read in
    '''   the current culture, as Jet does: '19,83' under it-IT is stored as 19.83;
    ''' - each ? parameter mark becomes @p0, @p1... in order.
    ''' </summary>
    Friend Module JetSql

        Private ReadOnly mFormatiData() As String = {"M/d/yyyy H:m:s", "M/d/yyyy H:m", "M/d/yyyy"}

        Friend Function Traduci(ByVal sql As String, ByVal conn As SqliteConnection) As String
            Dim sb As New StringBuilder()
            Dim creaTabella As Boolean = sql.TrimStart().StartsWith("CREATE TABLE", StringComparison.OrdinalIgnoreCase)
            ' The column types of a positional INSERT's table; Nothing for any other statement.
            Dim tipi As List(Of String) = TipiColonneInsert(sql, conn)
            Dim valori As Integer = -1          ' VALUES list: index of the value being read, -1 outside
            Dim profondita As Integer = 0
            Dim parametri As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim ch As Char = sql(i)
                Dim fine As Integer
                If ch = "'"c Then
                    fine = FineTesto(sql, i)
                    Dim testo As String = sql.Substring(i, fine - i + 1)
                    Dim numero As Double
                    If valori >= 0 AndAlso valori < tipi.Count AndAlso IsNumerico(tipi(valori)) AndAlso
                        Double.TryParse(testo.Substring(1, testo.Length - 2), NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, numero) Then
                        testo = numero.ToString("R", CultureInfo.InvariantCulture)
                    End If
                    sb.Append(testo)
                ElseIf ch = "["c Then
                    fine = sql.IndexOf("]"c, i)
                    If fine < 0 Then fine = sql.Length - 1
                    sb.Append(sql, i, fine - i + 1)
                ElseIf ch = "#"c AndAlso sql.IndexOf("#"c, i + 1) > i Then
                    fine = sql.IndexOf("#"c, i + 1)
                    Dim d As Date = Date.ParseExact(sql.Substring(i + 1, fine - i - 1).Trim(), mFormatiData, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces)
                    sb.Append("'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'")
                ElseIf ch = "?"c Then
                    fine = i
                    sb.Append("@p" & parametri)
                    parametri += 1
                ElseIf creaTabella AndAlso String.Compare(sql, i, "STRING", 0, 6, StringComparison.OrdinalIgnoreCase) = 0 AndAlso
                    Not InParola(sql, i - 1) AndAlso Not InParola(sql, i + 6) Then
                    fine = i + 5
                    sb.Append("TEXT")
                Else
                    fine = i
                    If tipi IsNot Nothing Then
                        If ch = "("c Then
                            profondita += 1
                            If profondita = 1 AndAlso Regex.IsMatch(sql.Substring(0, i), "\bVALUES\s*$", RegexOptions.IgnoreCase) Then valori = 0
                        ElseIf ch = ")"c Then
                            profondita -= 1
                            If profondita = 0 Then valori = -1
                        ElseIf ch = ","c AndAlso profondita = 1 AndAlso valori >= 0 Then
                            valori += 1
                        End If
                    End If
                    sb.Append(ch)
                End If
                i = fine + 1
            End While
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' For INSERT INTO table VALUES (...), the declared types of the table's columns in order; otherwise Nothing.
        ''' </summary>
        Private Function TipiColonneInsert(ByVal sql As String, ByVal conn As SqliteConnection) As List(Of String)
            Dim m As Match = Regex.Match(sql, "^\s*INSERT\s+INTO\s+\[?([^\]\s(]+)\]?\s+VALUES\b", RegexOptions.IgnoreCase)
            If Not m.Success Then Return Nothing
            Dim tipi As New List(Of String)
            Using cmd As New SqliteCommand("SELECT type FROM pragma_table_info(@tabella)", conn)
                cmd.Parameters.AddWithValue("@tabella", m.Groups(1).Value)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        tipi.Add(r.GetString(0).ToUpperInvariant())
                    End While
                End Using
            End Using
            Return tipi
        End Function

        Private Function IsNumerico(ByVal tipo As String) As Boolean
            Return tipo = "FLOAT" OrElse tipo = "INT" OrElse tipo = "BIT"
        End Function

        ''' <summary>
        ''' Index of the quote that closes the text starting at inizio; a doubled quote stays inside the text.
        ''' </summary>
        Private Function FineTesto(ByVal sql As String, ByVal inizio As Integer) As Integer
            Dim i As Integer = inizio + 1
            While i < sql.Length
                If sql(i) = "'"c Then
                    If i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                        i += 1
                    Else
                        Return i
                    End If
                End If
                i += 1
            End While
            Return sql.Length - 1
        End Function

        Private Function InParola(ByVal sql As String, ByVal i As Integer) As Boolean
            Return i >= 0 AndAlso i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c)
        End Function
    End Module

End Namespace
