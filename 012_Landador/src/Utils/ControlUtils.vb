Imports System.Text.RegularExpressions

Namespace Utils

    ''' <summary>
    ''' Utilità sui controlli: ricerca per nome, gruppi di controlli numerati (nome0, nome1, ...)
    ''' e caricamento delle ComboBox da tabelle.
    ''' </summary>
    Public Module ControlUtils

        ''' <summary>
        ''' Collega la ComboBox alla tabella: il valore è la prima colonna, il testo la seconda.
        ''' </summary>
        Public Sub SetDataSourceCombo(ByVal cb As ComboBox, ByVal dt As DataTable)
            cb.ValueMember = dt.Columns(0).ToString
            cb.DisplayMember = dt.Columns(1).ToString
            cb.DataSource = dt
        End Sub

        ''' <summary>
        ''' Carica la ComboBox: da una tabella (il testo della seconda colonna di ogni riga, che i
        ''' chiamanti leggono e scelgono con SelectedItem) o da un elenco di elementi, nell'ordine.
        ''' </summary>
        Public Sub LoadComboBox(ByVal cb As ComboBox, ByVal items As Object)
            cb.DataSource = Nothing
            cb.Items.Clear()
            If TypeOf items Is DataTable Then
                For Each r As DataRow In DirectCast(items, DataTable).Rows
                    If r.RowState <> DataRowState.Deleted Then cb.Items.Add(r(1).ToString)
                Next
                Return
            End If
            For Each o As Object In DirectCast(items, IEnumerable)
                cb.Items.Add(o)
            Next
        End Sub

        ''' <summary>Il controllo con il nome dato tra i discendenti di parent; Nothing se manca.</summary>
        Public Function ControlFromName(ByVal parent As Control, ByVal nome As String) As Control
            Dim trovati() As Control = parent.Controls.Find(nome, True)
            If trovati.Length = 0 Then Return Nothing
            Return trovati(0)
        End Function

        ''' <summary>
        ''' Cerca il controllo con il nome dato tra i discendenti di parent e lo assegna a ctl.
        ''' Restituisce True se l'ha trovato.
        ''' </summary>
        Public Function ControlFromName(ByVal parent As Control, ByVal nome As String, ByRef ctl As Control) As Boolean
            ctl = ControlFromName(parent, nome)
            Return ctl IsNot Nothing
        End Function

        ''' <summary>Tutti i controlli discendenti di parent (figli, nipoti, ...).</summary>
        Public Function GetAllControls(ByVal parent As Control) As Control()
            Dim l As New List(Of Control)
            aggiungiDiscendenti(parent, l)
            Return l.ToArray()
        End Function

        Private Sub aggiungiDiscendenti(ByVal parent As Control, ByVal l As List(Of Control))
            For Each c As Control In parent.Controls
                l.Add(c)
                aggiungiDiscendenti(c, l)
            Next
        End Sub

        ''' <summary>
        ''' I controlli numerati prefisso0, prefisso1, ... tra i discendenti di parent, ognuno
        ''' all'indice del suo numero. L'array ha come tipo degli elementi il tipo comune dei
        ''' controlli trovati, così può essere convertito (per esempio in Label()).
        ''' </summary>
        Public Function GetControlArray(ByVal parent As Control, ByVal prefisso As String) As Control()
            Dim re As New Regex("^" & Regex.Escape(prefisso) & "(\d+)$", RegexOptions.IgnoreCase)
            Dim trovati As New SortedDictionary(Of Integer, Control)
            For Each c As Control In GetAllControls(parent)
                Dim m As Match = re.Match(c.Name)
                If m.Success Then trovati(Integer.Parse(m.Groups(1).Value)) = c
            Next
            If trovati.Count = 0 Then Return New Control() {}
            Dim tipo As Type = Nothing
            For Each c As Control In trovati.Values
                tipo = If(tipo Is Nothing, c.GetType(), tipoComune(tipo, c.GetType()))
            Next
            Dim massimo As Integer = trovati.Keys.Max()
            Dim arr As Array = Array.CreateInstance(tipo, massimo + 1)
            For Each kv As KeyValuePair(Of Integer, Control) In trovati
                arr.SetValue(kv.Value, kv.Key)
            Next
            Return DirectCast(arr, Control())
        End Function

        Private Function tipoComune(ByVal a As Type, ByVal b As Type) As Type
            Dim t As Type = a
            While Not t.IsAssignableFrom(b)
                t = t.BaseType
            End While
            Return t
        End Function

        ''' <summary>
        ''' I controlli numerati a partire da first: se first si chiama lblDI0, restituisce
        ''' lblDI0, lblDI1, ... finché il numero successivo esiste tra i discendenti di parent.
        ''' </summary>
        Public Function GetControlList(Of T As Control)(ByVal parent As Control, ByVal first As T) As List(Of T)
            Dim l As New List(Of T)
            If first Is Nothing Then Return l
            Dim m As Match = Regex.Match(first.Name, "^(.*?)(\d+)$")
            l.Add(first)
            If Not m.Success Then Return l
            Dim prefisso As String = m.Groups(1).Value
            Dim n As Integer = Integer.Parse(m.Groups(2).Value) + 1
            Do
                Dim c As Control = ControlFromName(parent, prefisso & n)
                If c Is Nothing OrElse Not TypeOf c Is T Then Exit Do
                l.Add(DirectCast(c, T))
                n += 1
            Loop
            Return l
        End Function

    End Module

End Namespace
