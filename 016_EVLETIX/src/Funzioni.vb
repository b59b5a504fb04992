' Helpers for an OLE DB database: binding combo boxes, reading embedded resources, listing tables,
' querying rows in a time range and summarising one channel column. queryAnalog formats its dates
' with MDBStrDate, brackets the table name and passes the SQL to Fill, which keeps one
' module-level adapter and reuses it when the same connection comes back. Calcoli takes such a
' DataTable and reduces one column to max, mean, min and standard deviation, returned as strings.
Imports System.Data.OleDb

Friend Module Funzioni
    Friend Sub SetDataSourceCombo(ByVal cb As ComboBox, ByVal dt As DataTable)
        cb.DataSource = dt
        ' The table needs at least two columns: the first supplies the value and the second the
        ' displayed text.
        cb.ValueMember = dt.Columns(0).ToString
        cb.DisplayMember = dt.Columns(1).ToString
    End Sub

    Friend Function GetResourceStream(ByVal nome As String) As System.IO.Stream
        Dim a As System.Reflection.Assembly
        Dim strClassName As String
        Dim s As System.IO.Stream

        a = System.Reflection.Assembly.GetExecutingAssembly
        strClassName = GetType(Funzioni).Namespace()

        ' Resources are looked up by namespace-qualified name, so "CostantiEN.xml" becomes
        ' "<namespace>.CostantiEN.xml"; an unknown name yields Nothing.
        s = a.GetManifestResourceStream(strClassName & "." & nome)
        Return s
    End Function

    ''' <summary>
    ''' Shared by every Fill call, so Fill keeps state between calls.
    ''' </summary>
    Dim oleDati As OleDbDataAdapter

    Public Function queryAnalog(ByVal conn As OleDbConnection, ByVal datatable As String, ByVal dataStart As DateTime, ByVal dataEnd As DateTime) As DataTable
        If conn Is Nothing Then Return New DataTable

        Dim str_StartDate As String = MDBStrDate(dataStart)
        Dim str_EndDate As String = MDBStrDate(dataEnd)
        ' Doubling closing brackets keeps a name such as "a]b" inside one identifier: "[a]]b]".
        Dim strTable As String = "[" & datatable.Replace("]", "]]") & "]"
        Dim strQuery As String = "SELECT * FROM " + strTable + _
                                    " WHERE ([TimeStamp] BETWEEN " + str_StartDate + _
                                    " AND " + str_EndDate + _
                                    ") ORDER BY " + strTable + ".TimeStamp"

        Return Fill(conn, strQuery)
    End Function

    Friend Function Fill(ByVal conn As OleDbConnection, ByVal strQuery As String) As DataTable
        Dim dt As DataTable = New DataTable
        'Verifico se la define la connessione è già stata utilizzata
        If conn Is Nothing OrElse oleDati IsNot Nothing AndAlso conn Is oleDati.SelectCommand.Connection Then
            oleDati.SelectCommand = New OleDbCommand(strQuery, oleDati.SelectCommand.Connection)
        Else
            oleDati = New OleDbDataAdapter(strQuery, conn)
        End If
        oleDati.Fill(dt)
        Return dt
    End Function

    Public Function GetTables(ByVal conn As OleDbConnection) As List(Of String)
        ' The restriction array keeps only rows of type "TABLE", leaving out views and system
        ' tables.
        Dim dt As DataTable = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        GetTables = New List(Of String)
        For n As Integer = 0 To dt.Rows.Count - 1
            GetTables.Add(dt.Rows(n)("TABLE_NAME").ToString)
        Next

    End Function

    ''' <summary>
    ''' Builds a month-first literal "#MM/dd/yyyy HH:mm:ss#" on a 24-hour clock, with every field
    ''' zero-padded.
    ''' </summary>
    Public Function MDBStrDate(ByVal data As Date) As String
        Return "#" & data.Month.ToString("00") & "/" & data.Day.ToString("00") & "/" & data.Year.ToString("0000") & _
            " " & data.Hour.ToString("00") & ":" & data.Minute.ToString("00") & ":" & data.Second.ToString("00") & "#"
    End Function

    Friend Function Calcoli(ByVal canale As String, ByVal tDati As DataTable) As String()
        ' Five slots: max, mean, min, standard deviation, then a trailing "0".
        Dim res(4) As String
        If tDati IsNot Nothing AndAlso tDati.Rows.Count > 0 Then
            ' Spaces in the channel name become underscores so that it matches the column name.
            canale = canale.Replace(" "c, "_"c)
            Dim lMax As Double = Double.NegativeInfinity
            Dim lMin As Double = Double.PositiveInfinity
            Dim lMedia As Double = 0
            Dim lNum As Integer = 0
            Dim lStdev As Double = 0
            For Each rigaDati As DataRow In tDati.Rows
                If rigaDati.Item(canale) IsNot DBNull.Value Then
                    If CDbl(rigaDati.Item(canale)) > lMax Then lMax = CDbl(rigaDati.Item(canale))
                    If CDbl(rigaDati.Item(canale)) < lMin Then lMin = CDbl(rigaDati.Item(canale))
                    lMedia += CDbl(rigaDati.Item(canale))
                    lNum += 1
                End If
            Next
            ' If every value is DBNull, lNum is 0 and 0/0 gives NaN, which sends the code to the
            ' NaN branch below.
            lMedia = lMedia / lNum
            If Not Double.IsNaN(lMedia) Then
                For Each rigaDati As DataRow In tDati.Rows
                    If rigaDati.Item(canale) IsNot DBNull.Value Then
                        lStdev += ((lMedia - CDbl(rigaDati.Item(canale))) ^ 2)
                    End If
                Next
                ' Divides by n, not n-1: for the values 2 and 4 the mean is 3, the squared
                ' deviations sum to 2, 2/2 = 1 and the root is 1.
                lStdev /= lNum
                lStdev = Math.Sqrt(lStdev)
            Else
                lMax = Double.NaN
                lMin = Double.NaN
                lStdev = Double.NaN
            End If
            ' The format shows at most six decimals and no leading zero, so 0.5 becomes ".5".
            res(0) = String.Format("{0:#.######}", lMax)
            res(1) = String.Format("{0:#.######}", lMedia)
            res(2) = String.Format("{0:#.######}", lMin)
            res(3) = String.Format("{0:#.######}", lStdev)
            res(4) = (0).ToString
        Else
            ' A missing or empty table gives NaN in all five slots.
            res(0) = Double.NaN.ToString
            res(1) = Double.NaN.ToString
            res(2) = Double.NaN.ToString
            res(3) = Double.NaN.ToString
            res(4) = Double.NaN.ToString
        End If
        Return res
    End Function
End Module
