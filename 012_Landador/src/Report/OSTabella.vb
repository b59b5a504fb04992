Imports System.Collections.ObjectModel
Imports System.Reflection

Namespace Report

    ''' <summary>
    ''' Colonna di una OSTabella. Left e Width sono in centesimi di pollice dal margine sinistro del
    ''' corpo; Width 0 = fino alla colonna successiva (o al margine destro).
    ''' </summary>
    Public Class ReportColumn

        ''' <summary>
        ''' Heading text printed in the header row; the constructor turns a null heading into an
        ''' empty string.
        ''' </summary>
        Private ReadOnly mIntestazione As String
        ''' <summary>
        ''' Can be null or empty. testoCella then prints an empty cell for every row in this column.
        ''' </summary>
        Private ReadOnly mCampo As String
        Private mLeft As Integer
        Private mWidth As Integer
        ''' <summary>
        ''' Kept non-null by both the constructor and the setter, so testoCella can read
        ''' Formato.Length without checking for Nothing.
        ''' </summary>
        Private mFormato As String = String.Empty

        Public Sub New(ByVal intestazione As String, ByVal campo As String, ByVal left As Integer, ByVal width As Integer, ByVal formato As String)
            mIntestazione = If(intestazione, String.Empty)
            mCampo = campo
            mLeft = left
            mWidth = width
            mFormato = If(formato, String.Empty)
        End Sub

        Public ReadOnly Property Intestazione() As String
            Get
                Return mIntestazione
            End Get
        End Property

        ''' <summary>
        ''' Colonna della DataTable o proprietà degli oggetti della sorgente dati.
        ''' </summary>
        Public ReadOnly Property Campo() As String
            Get
                Return mCampo
            End Get
        End Property

        Public Property Left() As Integer
            Get
                Return mLeft
            End Get
            Set(ByVal value As Integer)
                mLeft = value
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
            End Set
        End Property

        ''' <summary>
        ''' Formato .NET dei valori (ad esempio "0.00"); vuoto = ToString.
        ''' </summary>
        Public Property Formato() As String
            Get
                Return mFormato
            End Get
            Set(ByVal value As String)
                mFormato = If(value, String.Empty)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Colonne di una OSTabella, in ordine di stampa.
    ''' </summary>
    Public Class ReportColumnCollection
        Inherits Collection(Of ReportColumn)

        ''' <summary>
        ''' The shorter overloads forward to the five-argument Add. When width is left out it is 0,
        ''' so the column extends to the next column's Left, or to the right edge of the body.
        ''' </summary>
        Public Overloads Function Add(ByVal intestazione As String, ByVal campo As String, ByVal left As Integer) As ReportColumn
            Return Add(intestazione, campo, left, 0, String.Empty)
        End Function

        Public Overloads Function Add(ByVal intestazione As String, ByVal campo As String, ByVal left As Integer, ByVal width As Integer) As ReportColumn
            Return Add(intestazione, campo, left, width, String.Empty)
        End Function

        ''' <summary>
        ''' Has the same argument count as the width overload. A String literal in the fourth
        ''' position selects this one: Add("Prezzo", "Prezzo", 300, "0.00") sets the format and
        ''' leaves the width at 0.
        ''' </summary>
        Public Overloads Function Add(ByVal intestazione As String, ByVal campo As String, ByVal left As Integer, ByVal formato As String) As ReportColumn
            Return Add(intestazione, campo, left, 0, formato)
        End Function

        ''' <summary>
        ''' Returns the new column, so the caller can adjust Left, Width or Formato after adding it.
        ''' </summary>
        Public Overloads Function Add(ByVal intestazione As String, ByVal campo As String, ByVal left As Integer, ByVal width As Integer, ByVal formato As String) As ReportColumn
            Dim c As New ReportColumn(intestazione, campo, left, width, formato)
            MyBase.Add(c)
            Return c
        End Function
    End Class

    ''' <summary>
    ''' Tabella: una riga per elemento di DataSource (DataTable, DataView o qualsiasi elenco di
    ''' oggetti), una colonna per ReportColumn. Senza colonne se ne crea una per ogni colonna della
    ''' DataTable o proprietà semplice degli oggetti, a larghezza uguale. Con IntestazioneCol le
    ''' intestazioni si ripetono in cima a ogni pagina.
    ''' </summary>
    Public Class OSTabella
        Inherits OperazStampa

#Region " Campi "

        Private ReadOnly mColonne As New ReportColumnCollection
        Private mDataSource As Object
        Private mIntestazioneCol As Boolean = True
        ''' <summary>
        ''' Stays Nothing until the first call to StampaContenuto fills it. After that it is never
        ''' read again from DataSource, so changing DataSource later does not change what prints.
        ''' </summary>
        Private mRighe As List(Of Object)
        ''' <summary>
        ''' Index of the next row to print. It keeps its value between calls, so each call continues
        ''' from the first row not yet printed instead of starting over.
        ''' </summary>
        Private mRiga As Integer

#End Region

#Region " Costruttore "

        Public Sub New(ByVal nuovaPagina As Boolean, ByVal stampaTitolo As Boolean, ByVal titolo As String)
            MyBase.New(nuovaPagina, stampaTitolo, titolo)
        End Sub

#End Region

#Region " Proprietà "

        Public ReadOnly Property Colonne() As ReportColumnCollection
            Get
                Return mColonne
            End Get
        End Property

        Public Property DataSource() As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
            End Set
        End Property

        Public Property IntestazioneCol() As Boolean
            Get
                Return mIntestazioneCol
            End Get
            Set(ByVal value As Boolean)
                mIntestazioneCol = value
            End Set
        End Property

#End Region

#Region " Stampa "

        ''' <summary>
        ''' Returns False when the rows left over do not fit in the remaining body, and True once
        ''' every row has been drawn. The column header is printed again at the start of every call.
        ''' </summary>
        Protected Overrides Function StampaContenuto(ByVal report As ReportDocument, ByVal e As ReportPageEventArgs) As Boolean
            If mRighe Is Nothing Then
                mRighe = leggiRighe()
                ' Columns are generated only when the caller defined none. They are sized to the
                ' body width of the first page.
                If mColonne.Count = 0 Then creaColonne(e.BodyBounds.Width)
            End If
            Dim g As Graphics = e.Graphics
            Dim corpo As RectangleF = e.BodyBounds
            Dim hRiga As Single = report.Font.GetHeight(g)

            If mIntestazioneCol Then
                ' The header needs room for itself plus at least one line. The check is skipped
                ' when e.Y is still at the top of the body, so a body shorter than two lines
                ' cannot refuse the header every time.
                If e.Y + hRiga * 2 > corpo.Bottom AndAlso e.Y > corpo.Top Then Return False
                Using f As New Font(report.Font, FontStyle.Bold)
                    Dim intestazioni As New List(Of String)
                    For Each c As ReportColumn In mColonne
                        intestazioni.Add(c.Intestazione)
                    Next
                    e.Y += disegnaRiga(g, f, corpo, e.Y, intestazioni)
                End Using
                g.DrawLine(Pens.Black, corpo.Left, e.Y, corpo.Right, e.Y)
                ' Leaves a 2-unit gap between the rule under the header and the first data row.
                e.Y += 2
            End If

            Do While mRiga < mRighe.Count
                Dim valori As New List(Of String)
                For Each c As ReportColumn In mColonne
                    valori.Add(testoCella(mRighe(mRiga), c))
                Next
                ' The full wrapped height is measured before drawing, so the fit test uses the
                ' real height of multi-line cells. The page break only happens once e.Y is more
                ' than three line heights below the top of the body.
                Dim h As Single = altezzaRiga(g, report.Font, corpo, valori)
                ' A row taller than the whole body is printed clipped rather than never.
                If e.Y + h > corpo.Bottom AndAlso e.Y > corpo.Top + hRiga * 3 Then Return False
                e.Y += disegnaRiga(g, report.Font, corpo, e.Y, valori)
                mRiga += 1
            Loop
            Return True
        End Function

        ''' <summary>
        ''' Effective column width. An explicit Width is capped at the space left in the body: Left
        ''' 100, Width 800, body 650 gives 550. With Width 0 the column reaches the next column's
        ''' Left: Lefts 0 and 150 give 150. The last column reaches the right edge: body 650 minus
        ''' Left 150 gives 500.
        ''' </summary>
        Private Function larghezza(ByVal i As Integer, ByVal corpo As RectangleF) As Single
            Dim c As ReportColumn = mColonne(i)
            If c.Width > 0 Then Return Math.Min(c.Width, corpo.Width - c.Left)
            If i + 1 < mColonne.Count Then Return mColonne(i + 1).Left - c.Left
            Return corpo.Width - c.Left
        End Function

        ''' <summary>
        ''' Row height is the tallest cell, measured with wrapping at the column width minus 4 units
        ''' of padding, and never less than one font line. Columns that are 4 units wide or narrower
        ''' are not measured.
        ''' </summary>
        Private Function altezzaRiga(ByVal g As Graphics, ByVal f As Font, ByVal corpo As RectangleF, ByVal valori As List(Of String)) As Single
            Dim h As Single = f.GetHeight(g)
            For i As Integer = 0 To mColonne.Count - 1
                Dim w As Single = larghezza(i, corpo) - 4
                If w > 0 Then h = Math.Max(h, g.MeasureString(valori(i), f, CInt(w)).Height)
            Next
            Return h
        End Function

        Private Function disegnaRiga(ByVal g As Graphics, ByVal f As Font, ByVal corpo As RectangleF, ByVal y As Single, ByVal valori As List(Of String)) As Single
            ' The height is clipped to the space left below y, so a tall row is cut off at the
            ' body bottom. The returned height is what the caller adds to e.Y.
            Dim h As Single = Math.Min(altezzaRiga(g, f, corpo, valori), corpo.Bottom - y)
            For i As Integer = 0 To mColonne.Count - 1
                Dim w As Single = larghezza(i, corpo) - 4
                If w <= 0 Then Continue For
                ' Each cell is drawn inside its own rectangle, offset from the body's left edge by
                ' the column's Left. Text wraps within the rectangle.
                g.DrawString(valori(i), f, Brushes.Black, New RectangleF(corpo.Left + mColonne(i).Left, y, w, h))
            Next
            Return h
        End Function

        Private Function leggiRighe() As List(Of Object)
            Dim righe As New List(Of Object)
            Dim sorgente As Object = mDataSource
            ' A DataTable is read through its DefaultView, so the rows are DataRowView items and
            ' follow the view's sort and filter.
            If TypeOf sorgente Is DataTable Then sorgente = CType(sorgente, DataTable).DefaultView
            ' A String is excluded even though it implements IEnumerable, so it is not split into
            ' characters. Any other single object becomes one row, and Nothing gives no rows.
            If TypeOf sorgente Is IEnumerable AndAlso Not TypeOf sorgente Is String Then
                For Each o As Object In CType(sorgente, IEnumerable)
                    righe.Add(o)
                Next
            ElseIf sorgente IsNot Nothing Then
                righe.Add(sorgente)
            End If
            Return righe
        End Function

        Private Sub creaColonne(ByVal larghezzaCorpo As Single)
            Dim nomi As New List(Of String)
            ' Generated column names come from the DataTable's columns. Otherwise they come from
            ' the first row's public, non-indexed properties of simple type. When there are no
            ' rows and no DataTable, nothing is generated.
            If TypeOf mDataSource Is DataTable Then
                For Each dc As DataColumn In CType(mDataSource, DataTable).Columns
                    nomi.Add(dc.ColumnName)
                Next
            ElseIf mRighe.Count > 0 Then
                For Each p As PropertyInfo In mRighe(0).GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                    If p.GetIndexParameters().Length = 0 AndAlso semplice(p.PropertyType) Then nomi.Add(p.Name)
                Next
            End If
            If nomi.Count = 0 Then Return
            ' The width is divided equally with CInt rounding. For example, a body width of 600
            ' and 4 names give a step of 150, with Lefts of 0, 150, 300 and 450.
            Dim passo As Integer = CInt(larghezzaCorpo / nomi.Count)
            For i As Integer = 0 To nomi.Count - 1
                mColonne.Add(nomi(i), nomi(i), i * passo, passo)
            Next
        End Sub

        Private Shared Function semplice(ByVal t As Type) As Boolean
            ' Nullable types are unwrapped first, so properties of type Integer? or Date? also
            ' count as simple.
            t = If(Nullable.GetUnderlyingType(t), t)
            Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Date)
        End Function

        ''' <summary>
        ''' Looks up the value by column name on DataRowView or DataRow. On other objects it looks
        ''' for a case-insensitive public property, then for a public field. A name that is not
        ''' found gives an empty cell.
        ''' </summary>
        Private Shared Function testoCella(ByVal riga As Object, ByVal c As ReportColumn) As String
            Dim v As Object = Nothing
            If String.IsNullOrEmpty(c.Campo) Then
                Return String.Empty
            ElseIf TypeOf riga Is DataRowView Then
                Dim drv As DataRowView = CType(riga, DataRowView)
                If drv.Row.Table.Columns.Contains(c.Campo) Then v = drv(c.Campo)
            ElseIf TypeOf riga Is DataRow Then
                Dim dr As DataRow = CType(riga, DataRow)
                If dr.Table.Columns.Contains(c.Campo) Then v = dr(c.Campo)
            Else
                Dim p As PropertyInfo = riga.GetType().GetProperty(c.Campo, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then
                    v = p.GetValue(riga, Nothing)
                Else
                    Dim f As FieldInfo = riga.GetType().GetField(c.Campo, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If f IsNot Nothing Then v = f.GetValue(riga)
                End If
            End If
            If v Is Nothing OrElse v Is DBNull.Value Then Return String.Empty
            ' Formato is applied only to IFormattable values, using the current culture because
            ' the provider is Nothing. For example, 3.14159 with "0.00" prints "3.14", and other
            ' values fall back to ToString.
            If c.Formato.Length > 0 AndAlso TypeOf v Is IFormattable Then
                Return CType(v, IFormattable).ToString(c.Formato, Nothing)
            End If
            Return v.ToString()
        End Function

#End Region

    End Class

End Namespace
