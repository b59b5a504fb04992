' Lists build or check errors in a grid, one row per semicolon-separated string. The list can be
' copied to the clipboard as text. Double-clicking a row selects the matching page in the main
' form's tree, opens it and closes this window.
Imports C1.Win.C1FlexGrid

Namespace ZNET.HTML
Friend Class frmErrori

    ''' <summary>
    ''' Each entry is split on ';' and must have at least four fields, read as
    ''' error;object;position;page. Fields 2 and 3 are swapped into the grid, so column 2 holds the
    ''' page and column 3 the position.
    ''' </summary>
    Public Sub New(ByVal el As ArrayList)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        If Me.fg.Rows.Count > 1 Then
            Dim i As Integer
            ' Each pass removes the row at index 1, so Count - 1 passes leave only the header row
            ' 0.
            For i = 1 To Me.fg.Rows.Count - 1
                Me.fg.Rows.Remove(1)
            Next
        End If

        For Each s As String In el
            Dim riga As Row = Me.fg.Rows.Add()
            Dim informazioni() As String = s.Split(CChar(";"))
            riga.Item(0) = informazioni(0)
            riga.Item(1) = informazioni(1)
            riga.Item(2) = informazioni(3)
            riga.Item(3) = informazioni(2)
        Next

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim toClipBoard As String = ""
        ' Row 0 is the header and is skipped. Each data row becomes one labelled line ending in a
        ' newline.
        For Each r As Row In Me.fg.Rows
            If r IsNot Me.fg.Rows(0) Then
                toClipBoard &= "Errore: " & r.Item(0).ToString() & "; Oggetto: " & r.Item(1).ToString() & "; Pagina: " & r.Item(2).ToString() & "; Posizione: (" & r.Item(3).ToString() & ")" & vbNewLine
            End If
        Next
        Clipboard.SetText(toClipBoard)
    End Sub

    Private Sub fg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fg.DoubleClick
        If fg.RowSel <> -1 AndAlso fg.Rows(fg.RowSel).Item(2) IsNot Nothing Then
            Dim pagina As String = fg.Rows(fg.RowSel).Item(2).ToString()
            ' Only the direct children of the tree's first root node are searched, and the first
            ' one whose text equals the page name is selected.
            Dim nodoPagine As TreeNode = ZNET.HTML.modMain.FormMain.tv.Nodes(0)
            Dim trovato As Boolean = False
            For j As Integer = 0 To nodoPagine.Nodes.Count - 1
                If nodoPagine.Nodes(j).Text = pagina Then
                    ZNET.HTML.modMain.FormMain.tv.SelectedNode = nodoPagine.Nodes(j)
                    trovato = True
                    Exit For
                End If
            Next
            nodoPagine = Nothing

            Dim posizione As String = fg.Rows(fg.RowSel).Item(3).ToString()
            ' The position is expected as "x,y", for example "120,45" gives x = 120 and y = 45. A
            ' value without a comma or with non-numeric parts makes Parse throw.
            Dim x As Integer = Integer.Parse(posizione.Substring(0, posizione.IndexOf(","c)))
            Dim y As Integer = Integer.Parse(posizione.Substring(posizione.IndexOf(","c) + 1))
            Dim p As New Point(x, y)
            ' If no node matched, the selection is left as it was and no page is opened.
            If trovato Then Call ZNET.HTML.modMain.FormMain.apriPagina(CType(ZNET.HTML.modMain.FormMain.tv.SelectedNode.Tag, ZNET.HTML.Page))
            ' The window closes whenever the row has a page value, even if no page was found.
            Me.Close()

        End If
    End Sub

    Private Sub frmErrori_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.fg
            ' Columns are found by name, and their captions are replaced with localised text from
            ' resources when the form loads.
            .Cols("Errore").Caption = My.Resources.IntestazioniTabelle.Errore
            .Cols("Oggetto").Caption = My.Resources.IntestazioniTabelle.Oggetto
            .Cols("Pagina").Caption = My.Resources.IntestazioniTabelle.Pagina
            .Cols("Posizione").Caption = My.Resources.IntestazioniTabelle.Posizione
        End With
    End Sub

End Class
End Namespace
