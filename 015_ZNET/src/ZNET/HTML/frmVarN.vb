' Dialog that edits a list of Variabile objects, shown in lbVariabili through a two-column
' DataTable and edited one at a time in the selVar editor. Selecting a row copies its fields into
' a fresh Variabile loaded into selVar, so the editor never touches the stored object until Apply
' writes the fields back. While an edit is in progress, TastiModificaVariabile locks the list,
' Add, Remove and OK, and only Apply or Cancel can end it. The nuova field tells Cancel whether to
' drop a row just added or to restore the editor from the stored object. Variabili returns the
' rows in list order.
Namespace ZNET.HTML
Friend Class frmVarN

    Private flag As Boolean = False
    Private nuova As Boolean = False
    Private t As DataTable
    ''' <summary>
    ''' Each row holds the display name in "Nome" and the Variabile object itself in "Variabile".
    ''' With ValueMember set to that column, SelectedValue returns the stored Variabile.
    ''' </summary>
    Sub New(ByVal v As VariableCollection, ByVal tipo As tipoApplet)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Trend panels do not use the lblTWS value, so it and its caption are hidden.
        If tipo = tipoApplet.TrendPanel Then
            selVar.lblTWS.Visible = False
            selVar.Label4.Visible = False
        End If
        t = New DataTable
        selVar.Tipo = tipo
        t.Columns.Add("Nome", GetType(String))
        t.Columns.Add("Variabile", GetType(Variabile))

        For Each vv As Variabile In v
            Dim o(1) As Object
            o(0) = vv.VarName
            o(1) = vv
            t.Rows.Add(o)
        Next

        lbVariabili.DataSource = t
        lbVariabili.DisplayMember = "Nome"
        lbVariabili.ValueMember = "Variabile"

    End Sub

    ''' <summary>
    ''' Adds an empty row and selects it, which fires SelectedIndexChanged to load the editor. Apply
    ''' stays disabled until the editor raises TextChanged, so an untouched blank entry can only be
    ''' cancelled.
    ''' </summary>
    Private Sub btnAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        Dim o(1) As Object
        o(0) = ""
        o(1) = New Variabile
        t.Rows.Add(o)
        lbVariabili.Refresh()
        lbVariabili.SelectedIndex = lbVariabili.Items.Count - 1
        TastiModificaVariabile(True)
        btnApplica.Enabled = False
        selVar.Enabled = True
        nuova = True
        selVar.Edit(True)
    End Sub

    Private Sub btnRimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRimuovi.Click
        Rimuovi()

    End Sub
    ''' <summary>
    ''' After a removal the row before the removed one is selected, or row 0 if the first row went.
    ''' For example, removing index 3 of 5 selects index 2, and removing index 0 selects the new
    ''' index 0. An empty list clears the editor.
    ''' </summary>
    Private Sub Rimuovi()
        flag = True
        If lbVariabili.SelectedIndex <> -1 Then

            Dim ind As Integer = Me.lbVariabili.SelectedIndex
            t.Rows.RemoveAt(ind)
            lbVariabili.Refresh()
            If lbVariabili.Items.Count > 0 Then
                If ind = 0 Then
                    lbVariabili.SelectedIndex = 0
                Else
                    lbVariabili.SelectedIndex = ind - 1
                End If
            Else
                lbVariabili.SelectedIndex = -1
                selVar.ClearLabel()
            End If

        End If
        flag = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Writes the editor's values into the stored Variabile in place, so Variabili sees them. The
    ''' pen colour comes from the editor's colour label, not from its Variabile. A missing or empty
    ''' name is treated as Cancel, which discards a newly added row.
    ''' </summary>
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        If Not selVar.Variabile Is Nothing AndAlso selVar.Variabile.VarName.Length > 0 Then
            Dim v As Variabile = CType(CType(lbVariabili.SelectedItem, DataRowView)(1), Variabile)
            v.VarName = selVar.Variabile.VarName
            v.VarLabel = selVar.Variabile.VarLabel
            v.PenColor = selVar.lblColore.BackColor
            v.Tipo = selVar.Variabile.Tipo
            v.Bit = selVar.Variabile.Bit

            ' Updating the "Nome" cell refreshes the text shown in the list.
            CType(lbVariabili.SelectedItem, DataRowView)(0) = selVar.Variabile.VarName

        Else
            btnCancella_Click(Nothing, Nothing)
        End If
        TastiModificaVariabile(False)
        nuova = False
        selVar.Edit(False)
    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        If nuova Then
            Rimuovi()
        Else
            ' Restores only the name, colour and label fields of the editor from the stored
            ' object. This needs a selected row.
            Dim v As Variabile = CType(CType(lbVariabili.SelectedItem, DataRowView)(1), Variabile)
            selVar.lblNome.Text = v.VarName
            selVar.lblColore.BackColor = v.PenColor
            selVar.lblTWS.Text = v.VarLabel
        End If
        TastiModificaVariabile(False)
        nuova = False
        selVar.Edit(False)
    End Sub
    ''' <summary>
    ''' Builds a new collection on each call, in the order the rows appear in the list.
    ''' </summary>
    ReadOnly Property Variabili() As VariableCollection
        Get
            Dim v As New VariableCollection
            Dim o As DataRowView
            For Each o In lbVariabili.Items
                v.Add(CType(o(1), Variabile))
            Next
            Return v
        End Get
    End Property

    Private Sub lbVariabili_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbVariabili.DoubleClick
        If Me.lbVariabili.SelectedIndex <> -1 Then
            Dim v As New Variabile
            With CType(CType(lbVariabili.SelectedItem, DataRowView)(1), Variabile)
                v.VarName = .VarName
                v.VarLabel = .VarLabel
                v.Tipo = .Tipo
                v.Bit = .Bit
                selVar.lblColore.BackColor = .PenColor
            End With
            selVar.Variabile = v
            selVar.Edit(True)

        Else
        End If
    End Sub

    Private Sub lbVariabili_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbVariabili.SelectedIndexChanged


        ' SelectedValue can still be a DataRowView rather than a Variabile while the binding is
        ' being set up, so that case is handled like having no selection. The editor gets a copy,
        ' and selVar.flag stays True only while the editor is filled from code.
        If lbVariabili.SelectedIndex <> -1 AndAlso Not Me.lbVariabili.SelectedValue.GetType Is GetType(DataRowView) Then
            selVar.flag = True
            selVar.ClearLabel()
            Dim v As New Variabile
            With CType(Me.lbVariabili.SelectedValue, Variabile)
                v.VarName = .VarName
                v.VarLabel = .VarLabel
                v.Tipo = .Tipo
                v.Bit = .Bit
                selVar.lblColore.BackColor = .PenColor
            End With

            selVar.Variabile = v
            selVar.flag = False
            selVar.Enabled = True
        Else
            selVar.flag = True
            selVar.selectNothing()
            selVar.flag = False
            TastiModificaVariabile(False)
            selVar.Enabled = False
            selVar.lblColore.BackColor = Color.DarkGray
        End If
    End Sub

    Private Sub selVar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selVar.TextChanged
        TastiModificaVariabile(True)
    End Sub

    Private Sub frmVarN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor
    End Sub

    ''' <summary>
    ''' True enters edit mode: the list, Add, Remove and OK are disabled, and Apply and Cancel are
    ''' enabled. False does the reverse.
    ''' </summary>
    Private Sub TastiModificaVariabile(ByVal modifica As Boolean)
        lbVariabili.Enabled = Not modifica
        btnAggiungi.Enabled = Not modifica
        btnRimuovi.Enabled = Not modifica
        btnApplica.Enabled = modifica
        btnCancella.Enabled = modifica
        btnOK.Enabled = Not modifica
    End Sub

    Private Sub frmVarN_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Stretches the list down to half a button height above Add. For example, list top 12,
        ' button top 300 and height 24 give 300 - 12 - 12 = 276.
        lbVariabili.Height = Me.btnAggiungi.Top - lbVariabili.Top - btnAggiungi.Height \ 2
    End Sub
End Class
End Namespace
