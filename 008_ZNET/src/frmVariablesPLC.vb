' Lets the user edit the variables of one PLC object (TWS) in two grids, one for variables whose
' TipoDato is 0 (shown as "Boolean") and one for all others. caricaTabella copies the Variables
' collection into the two DataTables in collection order, and the form's Load event then marks
' every row Unchanged. Grid edits, deletions and rows added through frmAddVarPLC set the
' lModificato dirty flag. btnApplica_Click writes the changes back by pairing each variable with
' the next row of its table by position. OK, the Apply button and the IChiusura members (Salva,
' Modificato) all run that same write-back.
Imports ZNET.DS
Imports ZNET.Finestre

Partial Public Class frmVariablesPLC
    Implements IChiusura

    ''' <summary>
    ''' Grid column indices used by the column-edit handlers below; they must match the column order
    ''' of the grids' layout.
    ''' </summary>
    Private Enum Colonne
        TipoDato = 0
        Nome = 1
        Descrizione = 2
        UdM = 3
        Retain = 4
        IsPublic = 5
        Flash = 6
        OPC = 7
        GruppoOPC = 8
        NA = 9
        Movicon = 10
    End Enum

    Public Sub New(ByVal PlcTWS As TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mPlcTWS = PlcTWS
    End Sub

    ''' <summary>
    ''' PLC object whose Variables collection is read at load and changed in place on Apply; its
    ''' MemoriaFlash also hands out NA indices.
    ''' </summary>
    Dim mPlcTWS As TWS
    ''' <summary>
    ''' Dirty flag: set by any grid change, it enables btnApplica, and Apply does nothing while it
    ''' is False.
    ''' </summary>
    Dim lModificato As Boolean

    ''' <summary>
    ''' Appends one row per variable in the order of vars, so row k of a table is the k-th variable
    ''' of its kind; Apply depends on that order. With ana True it takes only TipoDato &lt;&gt; 0
    ''' and writes the type's name as text; with ana False it takes only TipoDato = 0 and writes
    ''' "Boolean". It also appends the dialog's new variables after the loaded ones.
    ''' </summary>
    Private Sub caricaTabella(ByVal tabAna As DsVariabili.VarTableDataTable, ByVal vars As ZNET.Variabili.Variables, ByVal ana As Boolean)
        Dim v As ZNET.Variabili.Variable
        Dim c As String
        For Each v In vars
            With v
                If (v.TipoDato = 0 AndAlso ana = False) OrElse _
                    (v.TipoDato <> 0 AndAlso ana = True) Then
                    If ana Then
                        c = v.TipoDato.ToString
                    Else
                        c = "Boolean"
                    End If
                    tabAna.AddVarTableRow("", .IsPlcINI, .Indirizzo, .ID, c, .Nome, _
                        .Descrizione, .IsOPC, .GruppoLetturaOPC, .IsIsaGraf, .NetworkAddress, .IsInputIsaGraf, _
                        .IsMovicon, .Scaled, .ISIng, .FSIng, .ISTec, .FSTec, .Retain, _
                        .Flash, .IsPublic, .UdM)

                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Grid headers come from localized texts; both grids get the same captions.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.grd
            .Columns("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiNs.TestiLoc.IntestazioniTabelle.UdM
            .Columns("Retain").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Retain
            .Columns("IsPublic").Caption = TestiNs.TestiLoc.IntestazioniTabelle.IsPublic
            .Columns("Flash").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Flash
            .Columns("NetworkAddress").Caption = TestiNs.TestiLoc.IntestazioniTabelle.NetworkAddress
            .Columns("GruppoLetturaOPC").Caption = TestiNs.TestiLoc.IntestazioniTabelle.GruppoLetturaOPC
        End With

        With Me.grdD
            .Columns("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiNs.TestiLoc.IntestazioniTabelle.UdM
            .Columns("Retain").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Retain
            .Columns("IsPublic").Caption = TestiNs.TestiLoc.IntestazioniTabelle.IsPublic
            .Columns("Flash").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Flash
            .Columns("NetworkAddress").Caption = TestiNs.TestiLoc.IntestazioniTabelle.NetworkAddress
            .Columns("GruppoLetturaOPC").Caption = TestiNs.TestiLoc.IntestazioniTabelle.GruppoLetturaOPC
        End With
        ' The same collection feeds both tables, and the TipoDato test splits it so each variable
        ' lands in exactly one of them.
        caricaTabella(Me.DsVar.VarTable, Me.mPlcTWS.Variables, True)
        caricaTabella(Me.DsVarD.VarTable, Me.mPlcTWS.Variables, False)

        ' Marks the loaded rows Unchanged, so afterwards only user edits show up as Modified,
        ' Deleted or Added.
        Me.DsVar.VarTable.AcceptChanges()
        Me.DsVarD.VarTable.AcceptChanges()

        ' Starts clean, with Apply disabled until the grids report a change.
        Me.lModificato = False
        Me.btnApplica.Enabled = False

        ' Tab 0 holds the non-Boolean variables, as btnAddVariable_Click assumes.
        Me.tc.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Walks Variables in order with i (non-Boolean table) and j (Boolean table) as each table's
    ''' next row. Deleted rows stay in the table until AcceptChanges, so positions still line up;
    ''' rows past i and j are new. Example: Variables A(bool), B(int), C(bool) give Boolean rows A,
    ''' C and one other row B; the walk pairs A with j=0, B with i=0 and C with j=1, and a row added
    ''' at index 1 of the non-Boolean table is then picked up by the loop that starts at i=1.
    ''' </summary>
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        Dim i, j As Integer
        Dim varr As ZNET.Variabili.Variable
        Dim x As ZNET.Variabili.Variables
        ' Nothing changed, so the collection is left untouched.
        If Me.lModificato = False Then Exit Sub
        i = 0
        j = 0
        ' Variables whose row was deleted are collected here and removed only after the walk,
        ' because removing them during it would shift the pairing between variables and rows.
        x = New ZNET.Variabili.Variables()
        For Each v As ZNET.Variabili.Variable In Me.mPlcTWS.Variables
            If v.TipoDato = 0 Then
                With Me.DsVarD.VarTable.Item(j)
                    Select Case .RowState
                        ' Unchanged rows leave the variable as it is.
                        Case DataRowState.Unchanged
                        Case DataRowState.Modified
                            v.Nome = .Nome
                            v.Descrizione = .Descrizione
                            v.IsOPC = .IsOPC
                            v.GruppoLetturaOPC = .GruppoLetturaOPC
                            v.NetworkAddress = .NetworkAddress
                            ' NumRegistro is set from the same NetworkAddress column as
                            ' NetworkAddress.
                            v.NumRegistro = .NetworkAddress
                            v.IsIsaGraf = .IsIsaGraf
                            v.IsMovicon = .IsMovicon
                            v.Retain = .Retain
                            v.Flash = .Flash
                            v.IsPublic = .IsPublic
                            v.UdM = .UdM
                            v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL
                        ' Only the variable is kept; the fields of a Deleted row cannot be read.
                        Case DataRowState.Deleted
                            x.Add(v)
                    End Select
                    j = j + 1
                End With
            Else
                With Me.DsVar.VarTable.Item(i)
                    Select Case .RowState
                        Case DataRowState.Unchanged
                        Case DataRowState.Modified
                            v.Nome = .Nome
                            v.Descrizione = .Descrizione
                            v.IsOPC = .IsOPC
                            v.GruppoLetturaOPC = .GruppoLetturaOPC
                            v.NetworkAddress = .NetworkAddress
                            v.NumRegistro = .NetworkAddress
                            v.IsIsaGraf = .IsIsaGraf
                            v.IsMovicon = .IsMovicon
                            v.Retain = .Retain
                            v.Flash = .Flash
                            v.IsPublic = .IsPublic
                            v.UdM = .UdM
                            ' The type text is the name caricaTabella wrote (TipiDatoVar.ToString).
                            v.TipoDato = CType([Enum].Parse(GetType(ZNET.Variabili.TipiDatoVar), .TipoDato), ZNET.Variabili.TipiDatoVar)
                        Case DataRowState.Deleted
                            x.Add(v)
                    End Select
                    i = i + 1
                End With
            End If
        Next
        ' Rows past the last paired index were added after loading; each becomes a new variable at
        ' the end of the collection. A new row deleted before Apply has already left the table, so
        ' it is never added.
        For i = i To Me.DsVar.VarTable.Count - 1
            With Me.DsVar.VarTable.Item(i)
                varr = New ZNET.Variabili.Variable
                ' Every variable created here gets TipoRegistro 4.
                varr.TipoRegistro = 4
                varr.Nome = .Nome
                varr.Descrizione = .Descrizione
                varr.IsOPC = .IsOPC
                varr.GruppoLetturaOPC = .GruppoLetturaOPC
                varr.NetworkAddress = .NetworkAddress
                varr.NumRegistro = .NetworkAddress
                varr.IsIsaGraf = .IsIsaGraf
                varr.IsMovicon = .IsMovicon
                varr.Retain = .Retain
                varr.Flash = .Flash
                varr.IsPublic = .IsPublic
                varr.UdM = .UdM
                ' Parses the type name text back into TipiDatoVar, as in the Modified branch.
                varr.TipoDato = CType([Enum].Parse(GetType(ZNET.Variabili.TipiDatoVar), .TipoDato), ZNET.Variabili.TipiDatoVar)
                Me.mPlcTWS.Variables.Add(varr)
            End With
        Next

        ' Same as the loop above for the Boolean table, except that the type is fixed to BOOL.
        For i = j To Me.DsVarD.VarTable.Count - 1
            With Me.DsVarD.VarTable.Item(i)
                varr = New ZNET.Variabili.Variable
                varr.TipoRegistro = 4
                varr.Nome = .Nome
                varr.Descrizione = .Descrizione
                varr.IsOPC = .IsOPC
                varr.GruppoLetturaOPC = .GruppoLetturaOPC
                varr.NetworkAddress = .NetworkAddress
                varr.NumRegistro = .NetworkAddress
                varr.IsIsaGraf = .IsIsaGraf
                varr.IsMovicon = .IsMovicon
                varr.Retain = .Retain
                varr.Flash = .Flash
                varr.IsPublic = .IsPublic
                varr.UdM = .UdM
                varr.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL
                Me.mPlcTWS.Variables.Add(varr)
            End With
        Next

        ' Drops the Deleted rows and makes the others Unchanged, so each table again matches the
        ' order of its kind of variable in the collection for the next Apply.
        Me.DsVar.VarTable.AcceptChanges()
        Me.DsVarD.VarTable.AcceptChanges()

        ' Removes the deleted variables once the new ones have been added and the tables accepted.
        For Each varr In x
            Me.mPlcTWS.Variables.Remove(varr)
        Next
        Me.lModificato = False
        Me.btnApplica.Enabled = Me.lModificato
    End Sub

    ''' <summary>
    ''' Saves any pending changes before closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the dirty flag before Close, so Modificato reports False and the grid edits are not
    ''' written back.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.lModificato = False
        Me.btnApplica.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has no check of its own, so DatiOK is always True.
    ''' </summary>
    Private Function OK() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' F1 opens the help topic named by the Tag of the tab page that is showing.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same topic lookup as F1.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedPage.Tag.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Any insert, delete or update in either grid marks the form modified.
    ''' </summary>
    Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterInsert, grd.AfterDelete, grd.AfterUpdate, grdD.AfterInsert, grdD.AfterDelete, grdD.AfterUpdate
        Me.lModificato = True
        Me.btnApplica.Enabled = Me.lModificato
    End Sub

    ''' <summary>
    ''' Cancels an edit of the Nome column while the Nome cell of grd reads empty; the check reads
    ''' grd for both grids.
    ''' </summary>
    Private Sub grd_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles grd.BeforeColUpdate, grdD.BeforeColUpdate
        If e.ColIndex = Colonne.Nome AndAlso Me.grd.Columns(Colonne.Nome).Text = String.Empty Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Flag rules for a row. Retain and Flash never stay on together. Flash takes a Flash
    ''' index, and clearing Flash resets NA to 0. A public variable always ends up with a nonzero
    ''' NA, and OPC forces IsPublic. For example, turning Retain on for a public Flash variable
    ''' clears Flash and NA, and then a new index is taken from GetIndexNA(TipoIndiceNA.PLC).
    ''' </summary>
    Private Sub grd_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grd.AfterColUpdate, grdD.AfterColUpdate
        With CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            Select Case e.ColIndex
                Case Colonne.Retain
                    If CBool(.Columns(Colonne.Retain).Value) AndAlso CBool(.Columns(Colonne.Flash).Value) Then
                        .Columns(Colonne.Flash).Value = False
                        .Columns(Colonne.NA).Value = 0
                    End If
                Case Colonne.Flash
                    If CBool(.Columns(Colonne.Flash).Value) Then
                        .Columns(Colonne.Retain).Value = False
                        .Columns(Colonne.NA).Value = Me.mPlcTWS.MemoriaFlash.GetIndexNA(TWS.TipoIndiceNA.Flash)
                    Else
                        .Columns(Colonne.NA).Value = 0
                    End If
                Case Colonne.IsPublic
                    If Not CBool(.Columns(Colonne.IsPublic).Value) Then
                        .Columns(Colonne.OPC).Value = False
                        If Not CBool(.Columns(Colonne.Flash).Value) Then
                            .Columns(Colonne.NA).Value = 0
                        End If
                    End If
            End Select
            ' Runs after an edit of any column, not only OPC, so an OPC row can never be left
            ' non-public.
            If CBool(.Columns(Colonne.OPC).Value) Then
                .Columns(Colonne.IsPublic).Value = True
            End If

            If CBool(.Columns(Colonne.IsPublic).Value) AndAlso CType(.Columns(Colonne.NA).Value, Integer) = 0 Then
                .Columns(Colonne.NA).Value = Me.mPlcTWS.MemoriaFlash.GetIndexNA(TWS.TipoIndiceNA.PLC)
            End If

            ' Redraws the row so the values set here in code show at once.
            .RefreshRow()

        End With

    End Sub

    ''' <summary>
    ''' The dialog's Boolean flag is False for tab 0 and True for the Boolean tab; its new variables
    ''' are appended to the table of the current tab, and Apply later adds them to the collection.
    ''' </summary>
    Private Sub btnAddVariable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVariable.Click
        Dim DlgVar As frmAddVarPLC
        If Me.tc.SelectedIndex = 0 Then
            DlgVar = New frmAddVarPLC(Me.mPlcTWS, False)
            If DlgVar.ShowDialog() = DialogResult.OK Then
                Me.caricaTabella(DsVar.VarTable, DlgVar.VariabiliNuove, True)
                ' Empties the dialog's list once its rows are copied.
                DlgVar.VariabiliNuove.Clear()
                Me.lModificato = True
                Me.btnApplica.Enabled = Me.lModificato
            End If
        Else
            DlgVar = New frmAddVarPLC(Me.mPlcTWS, True)
            If DlgVar.ShowDialog() = DialogResult.OK Then
                Me.caricaTabella(DsVarD.VarTable, DlgVar.VariabiliNuove, False)
                DlgVar.VariabiliNuove.Clear()
                Me.lModificato = True
                Me.btnApplica.Enabled = Me.lModificato
            End If
        End If
    End Sub

    Private Sub mnuCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancella.Click
        Dim i As Integer
        ' Deletes from the last selected entry backward, so removing a row does not move an
        ' earlier row that is still waiting to be deleted.
        For i = grd.SelectedRows.Count - 1 To 0 Step -1
            grd.Row = grd.SelectedRows(i)
            grd.Delete()
        Next
        lModificato = True
        Me.btnApplica.Enabled = Me.lModificato
    End Sub

    ''' <summary>
    ''' The delete item is shown only while grid rows are selected.
    ''' </summary>
    Private Sub CM_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM.Popup
        Me.mnuCancella.Visible = (grd.SelectedRows.Count > 0)
    End Sub

    ''' <summary>
    ''' Same backward deletion as mnuCancella_Click, for the Boolean grid.
    ''' </summary>
    Private Sub mnuCancellaD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancellaD.Click
        Dim i As Integer
        For i = grdD.SelectedRows.Count - 1 To 0 Step -1
            grdD.Row = grdD.SelectedRows(i)
            grdD.Delete()
        Next
        lModificato = True
        Me.btnApplica.Enabled = Me.lModificato
    End Sub

    ''' <summary>
    ''' Shows the delete item only while Boolean grid rows are selected.
    ''' </summary>
    Private Sub CMD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD.Popup
        Me.mnuCancellaD.Visible = (grdD.SelectedRows.Count > 0)
    End Sub


#Region "IChiusura"
    ''' <summary>
    ''' Reports the result of OK, which is always True.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get
    End Property
    ''' <summary>
    ''' Gives direct access to the dirty flag; setting it does not change btnApplica's state.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return Me.lModificato
        End Get
        Set(ByVal Value As Boolean)
            Me.lModificato = Value
        End Set
    End Property
    ''' <summary>
    ''' Saves through the same path as the Apply button, so it does nothing while the form is
    ''' unmodified.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        Me.btnApplica_Click(Nothing, Nothing)
    End Sub
#End Region

End Class
