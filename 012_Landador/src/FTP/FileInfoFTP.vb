Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace FTP

    ''' <summary>
    ''' Una riga dell'elenco LIST di un server FTP, nel formato unix ("drwxr-xr-x 2 user group 4096
    ''' Jan 10 12:30 nome") o DOS/IIS ("01-10-20  12:30PM  &lt;DIR&gt;  nome").
    ''' </summary>
    Public Class FileInfoFTP

#Region " Costanti "

        ''' <summary>
        ''' Matches a unix-style line: the type letter must be one of -dlbcps, followed by nine
        ''' permission characters and any further non-space marks, then the link count. Up to two
        ''' owner or group tokens are taken lazily before the size. The size is followed by a
        ''' three-letter month, a day, then either hh:mm or a four-digit year, and the rest of the
        ''' line is the name. For example, "drwxr-xr-x 2 user group 4096 Jan 10 12:30 nome" gives
        ''' size 4096.
        ''' </summary>
        Private Shared ReadOnly RE_UNIX As New Regex("^(?<tipo>[-dlbcps])\S{9}\S*\s+\d+\s+(?:\S+\s+){0,2}?(?<size>\d+)\s+(?<mese>[A-Za-z]{3})\s+(?<giorno>\d{1,2})\s+(?<ora>\d{1,2}:\d{2}|\d{4})\s+(?<nome>.+)$", RegexOptions.Compiled)
        ''' <summary>
        ''' Matches a DOS/IIS line: the date is month-day-year with a two- or four-digit year, and
        ''' the time carries an optional AM/PM that may be preceded by a space. The size is either
        ''' the literal &lt;DIR&gt; or a digit run.
        ''' </summary>
        Private Shared ReadOnly RE_DOS As New Regex("^(?<data>\d{1,2}-\d{1,2}-\d{2,4})\s+(?<ora>\d{1,2}:\d{2}\s*(?:[AaPp][Mm])?)\s+(?<size><DIR>|\d+)\s+(?<nome>.+)$", RegexOptions.Compiled)
        ''' <summary>
        ''' Unix listings write a symbolic link as "name -&gt; target"; daUnix splits the name on
        ''' the first occurrence of this separator.
        ''' </summary>
        Private Const SEPARATORE_LINK As String = " -> "

#End Region

#Region " Campi "

        Private mName As String = String.Empty
        Private mIsDirectory As Boolean
        Private mIsLink As Boolean
        Private mLink As String = String.Empty
        Private mSize As Long
        Private mLastWriteTime As Date

#End Region

#Region " Costruttori "

        ''' <summary>
        ''' Private, so instances come only from Parse, through ParseList, and from
        ''' GetParentFileInfo.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Proprietà "

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property IsDirectory() As Boolean
            Get
                Return mIsDirectory
            End Get
        End Property

        ''' <summary>
        ''' True per un collegamento simbolico; Link ne dà la destinazione.
        ''' </summary>
        Public ReadOnly Property IsLink() As Boolean
            Get
                Return mIsLink
            End Get
        End Property

        Public ReadOnly Property Link() As String
            Get
                Return mLink
            End Get
        End Property

        ''' <summary>
        ''' Dimensione in byte.
        ''' </summary>
        Public ReadOnly Property Size() As Long
            Get
                Return mSize
            End Get
        End Property

        Public ReadOnly Property LastWriteTime() As Date
            Get
                Return mLastWriteTime
            End Get
        End Property

        ''' <summary>
        ''' Dimensione leggibile, ad esempio "512 B", "1.5 KB", "3.2 MB".
        ''' </summary>
        Public ReadOnly Property SizeToString() As String
            Get
                ' Divides by 1024 until the value is below 1024 or the unit reaches TB. For
                ' example, 1536 becomes 1.5 KB, and 2048 TB stays "2048.0 TB".
                Dim unita As String() = {"B", "KB", "MB", "GB", "TB"}
                Dim valore As Double = mSize
                Dim i As Integer = 0
                Do While valore >= 1024 AndAlso i < unita.Length - 1
                    valore /= 1024
                    i += 1
                Loop
                ' Below 1024 bytes the exact integer is shown with no decimal, for example "512
                ' B".
                If i = 0 Then Return mSize & " " & unita(0)
                ' Uses the current culture, so the decimal separator can be a comma.
                Return valore.ToString("0.0", CultureInfo.CurrentCulture) & " " & unita(i)
            End Get
        End Property

        ''' <summary>
        ''' Voce ".." che rappresenta la cartella padre.
        ''' </summary>
        Public Shared ReadOnly Property GetParentFileInfo() As FileInfoFTP
            Get
                ' Returns a new instance on each read, with Size 0 and LastWriteTime left at
                ' Date's default.
                Return New FileInfoFTP With {.mName = "..", .mIsDirectory = True}
            End Get
        End Property

#End Region

#Region " Analisi "

        ''' <summary>
        ''' Legge una riga di LIST. Restituisce Nothing per le righe che non descrivono un file (ad
        ''' esempio "total 12").
        ''' </summary>
        Private Shared Function Parse(ByVal riga As String) As FileInfoFTP
            If riga Is Nothing Then Return Nothing
            ' Strips a trailing CR, which would otherwise end up inside the name captured by the
            ' greedy name group.
            riga = riga.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            ' Tries the unix form first and falls back to DOS. A line matching neither, such as
            ' "total 12", yields Nothing.
            Dim m As Match = RE_UNIX.Match(riga)
            If m.Success Then Return daUnix(m)
            m = RE_DOS.Match(riga)
            If m.Success Then Return daDos(m)
            Return Nothing
        End Function

        ''' <summary>
        ''' Legge l'intero testo di LIST, tralasciando "." e "..".
        ''' </summary>
        Public Shared Function ParseList(ByVal testo As String) As FileInfoFTP()
            Dim lista As New List(Of FileInfoFTP)
            ' Splits on CRLF before LF, so both line endings work. Blank lines are dropped. A
            ' Nothing text throws here, because Split is called on it.
            For Each riga As String In testo.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim fi As FileInfoFTP = Parse(riga)
                If fi IsNot Nothing AndAlso fi.Name <> "." AndAlso fi.Name <> ".." Then lista.Add(fi)
            Next
            Return lista.ToArray()
        End Function

        Private Shared Function daUnix(ByVal m As Match) As FileInfoFTP
            Dim fi As New FileInfoFTP
            Dim tipo As String = m.Groups("tipo").Value
            ' Only 'd' counts as a directory and only 'l' as a link. Devices, pipes, sockets and
            ' '-' all become plain entries.
            fi.mIsDirectory = (tipo = "d")
            fi.mIsLink = (tipo = "l")
            fi.mSize = Long.Parse(m.Groups("size").Value, CultureInfo.InvariantCulture)
            fi.mName = m.Groups("nome").Value
            If fi.mIsLink Then
                ' For a name such as "a -> b", the name becomes "a" and Link becomes "b". Without
                ' the separator, Link stays empty.
                Dim i As Integer = fi.mName.IndexOf(SEPARATORE_LINK, StringComparison.Ordinal)
                If i >= 0 Then
                    fi.mLink = fi.mName.Substring(i + SEPARATORE_LINK.Length)
                    fi.mName = fi.mName.Substring(0, i)
                End If
            End If
            ' ProperCase turns "JAN" into "Jan" to match the invariant abbreviations. IndexOf is
            ' 0-based, hence the +1, so an unknown month gives 0.
            Dim mese As Integer = Array.IndexOf(CultureInfo.InvariantCulture.DateTimeFormat.AbbreviatedMonthNames, StrConv(m.Groups("mese").Value, VbStrConv.ProperCase)) + 1
            Dim giorno As Integer = Integer.Parse(m.Groups("giorno").Value, CultureInfo.InvariantCulture)
            Dim ora As String = m.Groups("ora").Value
            ' Clamps an unrecognised month to January instead of failing.
            If mese < 1 Then mese = 1
            Try
                If ora.Contains(":") Then
                    ' Recent files show the time instead of the year: the year is this one, or the
                    ' last one if the date would fall in the future.
                    Dim parti As String() = ora.Split(":"c)
                    ' The Date constructor throws ArgumentOutOfRangeException for impossible
                    ' values, such as "Feb 29" in a non-leap year or hour 25, and the Catch turns
                    ' these into MinValue.
                    Dim d As New Date(Now.Year, mese, giorno, Integer.Parse(parti(0)), Integer.Parse(parti(1)), 0)
                    ' For example, if today is 5 January and the line reads "Dec 20 10:00", 20
                    ' December of this year is in the future, so it becomes last year. Dates up to
                    ' one day ahead are kept.
                    If d > Now.AddDays(1) Then d = d.AddYears(-1)
                    fi.mLastWriteTime = d
                Else
                    ' A four-digit value is the year, and the time is midnight.
                    fi.mLastWriteTime = New Date(Integer.Parse(ora, CultureInfo.InvariantCulture), mese, giorno)
                End If
            Catch ex As ArgumentOutOfRangeException
                fi.mLastWriteTime = Date.MinValue
            End Try
            Return fi
        End Function

        Private Shared Function daDos(ByVal m As Match) As FileInfoFTP
            Dim fi As New FileInfoFTP
            fi.mName = m.Groups("nome").Value
            ' A directory keeps size 0.
            If m.Groups("size").Value = "<DIR>" Then
                fi.mIsDirectory = True
            Else
                fi.mSize = Long.Parse(m.Groups("size").Value, CultureInfo.InvariantCulture)
            End If
            ' Removes spaces from the time and upper-cases it, so "12:30 pm" becomes "12:30PM" to
            ' fit the tt patterns. "01-10-20" with "12:30PM" then parses as month 1, day 10.
            Dim testo As String = m.Groups("data").Value & " " & m.Groups("ora").Value.Replace(" ", String.Empty).ToUpperInvariant()
            Dim formati As String() = {"MM-dd-yy hh:mmtt", "MM-dd-yyyy hh:mmtt", "MM-dd-yy HH:mm", "MM-dd-yyyy HH:mm", "M-d-yy h:mmtt", "M-d-yyyy h:mmtt", "M-d-yy H:mm", "M-d-yyyy H:mm"}
            Dim d As Date
            ' If no format fits, LastWriteTime stays at Date's default, which equals the MinValue
            ' used for unix failures.
            If Date.TryParseExact(testo, formati, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                fi.mLastWriteTime = d
            End If
            Return fi
        End Function

#End Region

    End Class

End Namespace
