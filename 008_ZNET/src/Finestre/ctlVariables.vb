' Shows the enabled variables and bits of a TWS object's modules in four grids, with inputs and
' outputs kept apart, and writes edits back to that object. On load, caricaTabelle fills two typed
' datasets from mTWS and accepts their changes, so every row starts as Unchanged. Grid edits then
' set mModificato and enable Applica. btnApplica_Click walks the same modules in the same order
' with running counters, pairing the nth matching variable with the nth row, and copies back only
' rows whose state is Modified. OK, Salva and the offset reset all go through that apply step,
' while Annulla clears the flag before disposing.
Imports Landador.Extensions
Imports ZNET.Moduli
Imports ZNET.Variabili
Imports ZNET.DS
Imports ZNET.Finestre
Imports ZNET.TestiNs

Namespace Finestre
''' <summary>
''' Implements IChiusura so a host can query DatiOK and Modificato and call Salva.
''' </summary>
Public Class ctlVariables
    Implements IChiusura

    ''' <summary>
    ''' Dirty flag. It is set by any committed grid edit or a confirmed scaling dialog, and cleared
    ''' after load, apply or cancel. It also drives the Enabled state of Applica.
    ''' </summary>
    Private mModificato As Boolean

    ''' <summary>
    ''' Model whose module variables and bits are displayed here and updated in place when changes
    ''' are applied.
    ''' </summary>
    Private mTWS As TWS

    Public Sub New(ByVal PlcTWS As TWS)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTWS = PlcTWS
    End Sub

    ''' <summary>
    ''' Appends one VarTable row per enabled variable on the requested side: input True keeps every
    ''' TipoIO other than Out, and False keeps only Out. aggiornaTabella must use the identical
    ''' filter and order, because it finds rows by position.
    ''' </summary>
    Private Sub caricaTabella(ByVal tab As DsVariabili.VarTableDataTable, ByVal vars As ZNET.Variabili.Variables, ByVal modulo As String, ByVal input As Boolean)

        For Each var As ZNET.Variabili.Variable In vars

            If var.Enabled AndAlso (var.TipoIO = ZNET.Variabili.TypeIO.Out) <> input Then
                tab.AddVarTableRow(modulo, var.Enabled, var.Indirizzo, var.ID, var.TipoDato.ToString(), var.Nome, var.Descrizione, var.IsOPC, var.Offset, var.TipoIO = ZNET.Variabili.TypeIO.In, var.Scaled, var.ISIng, var.FSIng, var.ISTec, var.FSTec, var.Retain, var.UdM, var.Lunghezza, var.InitialValue)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Same as caricaTabella for bits, but the side is taken from the direction of the parent
    ''' variable (bit.Variabile), not from the bit itself.
    ''' </summary>
    Private Sub caricaTabellaDig(ByVal tab As DsVariabili.VarDigitalDataTable, ByVal bits As ZNET.Variabili.VariablesBit, ByVal modulo As String, ByVal input As Boolean)

        For Each bit As ZNET.Variabili.VariableBit In bits

            If bit.Enabled AndAlso (bit.Variabile.TipoIO = ZNET.Variabili.TypeIO.Out) <> input Then
                tab.AddVarDigitalRow(modulo, bit.Enabled, bit.ID, bit.VariabileID, bit.Indirizzo, bit.Nome, bit.Descrizione, bit.Bit, bit.IsOPC, bit.Offset)
            End If

        Next

    End Sub

    ''' <summary>
    ''' RTU1 contributes only to the analog tables and is loaded first; then each module adds to all
    ''' four tables. btnApplica_Click repeats exactly this sequence.
    ''' </summary>
    Private Sub caricaTabelle()
        Dim mod1 As ZNET.Moduli.Modulo

        If mTWS.IsRTU1 Then
            caricaTabella(Me.DsVar.VarTable, mTWS.ModuloRTU1.Variables, "RTU1", True)
            caricaTabella(Me.DsVarOutput.VarTable, mTWS.ModuloRTU1.Variables, "RTU1", False)
        End If
        For Each mod1 In mTWS.Moduli
            caricaTabella(Me.DsVar.VarTable, mod1.Variables, mod1.NomeTipo, True)
            caricaTabella(Me.DsVarOutput.VarTable, mod1.Variables, mod1.NomeTipo, False)
            caricaTabellaDig(Me.DsVar.VarDigital, mod1.Bits, mod1.NomeTipo, True)
            caricaTabellaDig(Me.DsVarOutput.VarDigital, mod1.Bits, mod1.NomeTipo, False)
        Next
        ' Accepting here marks every loaded row Unchanged, so later only rows edited by the user
        ' show as Modified.
        Me.DsVar.VarTable.AcceptChanges()
        Me.DsVarOutput.VarTable.AcceptChanges()
        Me.DsVar.VarDigital.AcceptChanges()
        Me.DsVarOutput.VarDigital.AcceptChanges()

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sGrd As C1.Win.C1TrueDBGrid.Split
        ' For TWS5, the offset reset button and the scaling columns of both analog grids are
        ' hidden.
        If mTWS.IsTWS5 Then
            btnResetOffset.Visible = False
            sGrd = grd.Splits(0)
            sGrd.DisplayColumns("Scaled").Visible = False
            sGrd.DisplayColumns("ISIng").Visible = False
            sGrd.DisplayColumns("ISTec").Visible = False
            sGrd.DisplayColumns("FSIng").Visible = False
            sGrd.DisplayColumns("FSTec").Visible = False
            sGrd = grdO.Splits(0)
            sGrd.DisplayColumns("Scaled").Visible = False
            sGrd.DisplayColumns("ISIng").Visible = False
            sGrd.DisplayColumns("ISTec").Visible = False
            sGrd.DisplayColumns("FSIng").Visible = False
            sGrd.DisplayColumns("FSTec").Visible = False
        End If
        With Me.grd
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("TipoDato").Caption = TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiLoc.IntestazioniTabelle.UdM
            .Columns("Offset").Caption = TestiLoc.IntestazioniTabelle.Offset
            .Columns("Scaled").Caption = TestiLoc.IntestazioniTabelle.Scaled
            .Columns("ISIng").Caption = TestiLoc.IntestazioniTabelle.ISIng
            .Columns("ISTec").Caption = TestiLoc.IntestazioniTabelle.ISTec
            .Columns("FSIng").Caption = TestiLoc.IntestazioniTabelle.FSIng
            .Columns("FSTec").Caption = TestiLoc.IntestazioniTabelle.FSTec
            Dim gr = .Splits(0)
            ' Offset is read-only for TWS5, and the AfterColUpdate handlers also skip automatic
            ' offset assignment there.
            gr.DisplayColumns("Offset").Locked = mTWS.IsTWS5
        End With
        With Me.grdO
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("TipoDato").Caption = TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiLoc.IntestazioniTabelle.UdM
            .Columns("Offset").Caption = TestiLoc.IntestazioniTabelle.Offset
            .Columns("Scaled").Caption = TestiLoc.IntestazioniTabelle.Scaled
            .Columns("ISIng").Caption = TestiLoc.IntestazioniTabelle.ISIng
            .Columns("ISTec").Caption = TestiLoc.IntestazioniTabelle.ISTec
            .Columns("FSIng").Caption = TestiLoc.IntestazioniTabelle.FSIng
            .Columns("FSTec").Caption = TestiLoc.IntestazioniTabelle.FSTec
            Dim gr = .Splits(0)
            gr.DisplayColumns("Offset").Locked = mTWS.IsTWS5
        End With
        With Me.grdD
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("Variabile").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("Offset").Caption = TestiLoc.IntestazioniTabelle.Offset
            Dim gr = .Splits(0)
            gr.DisplayColumns("Offset").Locked = mTWS.IsTWS5
        End With
        With Me.grdDO
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("Variabile").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("Offset").Caption = TestiLoc.IntestazioniTabelle.Offset
            Dim gr = .Splits(0)
            gr.DisplayColumns("Offset").Locked = mTWS.IsTWS5
        End With

        ' Loading must not count as a user change, so the flag and Applica are reset after the
        ' tables are filled.
        caricaTabelle()
        mModificato = False
        Me.btnApplica.Enabled = False
        Me.tc.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Pushes edits from one table back into vars. The ByRef counter i carries the row position
    ''' across calls, so the caller passes one counter per table through RTU1 and all modules.
    ''' Example: if RTU1 has 3 enabled inputs, the first enabled input of the first module is
    ''' matched with row 3. Rows must not be added, removed or reordered in the DataTable after
    ''' loading.
    ''' </summary>
    Private Sub aggiornaTabella(ByVal tab As DsVariabili.VarTableDataTable, ByVal vars As ZNET.Variabili.Variables, ByVal input As Boolean, ByRef i As Integer)
        Dim var As Variable
        Dim row As DS.DsVariabili.VarTableRow

        For Each var In vars
            ' Same test as in caricaTabella, since for Booleans "= Not input" equals "<> input".
            If var.Enabled AndAlso (var.TipoIO = ZNET.Variabili.TypeIO.Out) = Not input Then
                row = tab(i)
                ' Only rows changed since the last AcceptChanges are copied, but the counter
                ' advances for every matching variable.
                If row.RowState = DataRowState.Modified Then
                    var.Nome = row.Nome
                    var.Descrizione = row.Descrizione
                    var.UdM = row.UdM
                    var.Offset = row.Offset
                    var.IsOPC = row.IsOPC
                    var.Scaled = row.Scaled
                    var.ISIng = row.ISIng
                    var.FSIng = row.FSIng
                    var.ISTec = row.ISTec
                    var.FSTec = row.FSTec
                End If
                row = Nothing
                i += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Bit counterpart of aggiornaTabella, with its own position counter per table.
    ''' </summary>
    Private Sub aggiornaTabellaDig(ByVal tab As DsVariabili.VarDigitalDataTable, ByVal bits As ZNET.Variabili.VariablesBit, ByVal input As Boolean, ByRef i As Integer)
        Dim bit As VariableBit
        Dim row As DS.DsVariabili.VarDigitalRow

        For Each bit In bits
            If bit.Enabled AndAlso (bit.Variabile.TipoIO = ZNET.Variabili.TypeIO.Out) = Not input Then
                row = tab(i)
                If row.RowState = DataRowState.Modified Then
                    bit.Nome = row.Nome
                    bit.Descrizione = row.Descrizione
                    bit.IsOPC = row.IsOPC
                    bit.Offset = row.Offset
                End If
                row = Nothing
                i += 1
            End If
        Next

    End Sub

    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' i, j, k and l are the running row positions for input analog, output analog, input bits
        ' and output bits.
        Dim i As Integer, j As Integer

        If mModificato Then
            Dim k As Integer, l As Integer
            Dim mod1 As Modulo

            i = 0
            j = 0
            k = 0
            l = 0
            If mTWS.IsRTU1 Then
                ' RTU1 is applied only to the analog tables, matching how it was loaded.
                aggiornaTabella(Me.DsVar.VarTable, mTWS.ModuloRTU1.Variables, True, i)
                aggiornaTabella(Me.DsVarOutput.VarTable, mTWS.ModuloRTU1.Variables, False, j)
            End If

            For Each mod1 In mTWS.Moduli
                aggiornaTabella(Me.DsVar.VarTable, mod1.Variables, True, i)
                aggiornaTabella(Me.DsVarOutput.VarTable, mod1.Variables, False, j)
                aggiornaTabellaDig(Me.DsVar.VarDigital, mod1.Bits, True, k)
                aggiornaTabellaDig(Me.DsVarOutput.VarDigital, mod1.Bits, False, l)
            Next
            ' Resetting row states after copying stops the same edits from being copied again on
            ' the next apply.
            Me.DsVar.VarTable.AcceptChanges()
            Me.DsVarOutput.VarTable.AcceptChanges()
            Me.DsVar.VarDigital.AcceptChanges()
            Me.DsVarOutput.VarDigital.AcceptChanges()
            ' Flags the model as changed for its owner.
            mTWS.Modificato = True
            mModificato = False
            Me.btnApplica.Enabled = mModificato
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick raises Click only while Applica is enabled, so edits are applied only when
        ' an edit has enabled the button.
        Me.btnApplica.PerformClick()
        Me.Dispose()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Values reach the model only on apply, so clearing the flag before disposing discards the
        ' edits.
        mModificato = False
        Me.btnApplica.Enabled = False
        Me.Dispose()
    End Sub

    Private Function isOK() As Boolean
        Return True
    End Function


    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic key comes from the Tag of the selected tab page.
            Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedTab.Tag.ToString, Nothing)
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedTab.Tag.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Runs once a row edit is committed in any of the four grids.
    ''' </summary>
    Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterUpdate, grdO.AfterUpdate, grdD.AfterUpdate, grdDO.AfterUpdate
        mModificato = True
        Me.btnApplica.Enabled = mModificato
    End Sub

    Private Sub grd_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles grd.BeforeColUpdate, grdO.BeforeColUpdate, grdD.BeforeColUpdate, grdDO.BeforeColUpdate
        ' Index 2 is Nome in both Colonne and ColonneDig, so the same check serves the analog and
        ' digital grids.
        If e.ColIndex = 2 Then
            ' Colonna "Nome".
            Dim grd1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            Dim txt As String = grd1.Columns(2).Text
            'Verifica che il nome sia una stringa valida
            If txt.IsEmptyOrWhiteSpace OrElse Not ZNET.Variabili.Variable.IsValidName(txt) Then
                ' An empty, whitespace or invalid name is not rejected with an error; the cell
                ' text is put back to its value before the edit.
                grd1.Columns(2).Text = e.OldValue.ToString
            End If
        End If

    End Sub
    ''' <summary>
    ''' Index 7 is the Scaled column in Colonne. The edited row is the current item of the binding
    ''' of that grid.
    ''' </summary>
    Private Sub grd_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grd.ButtonClick, grdO.ButtonClick
        If e.ColIndex = 7 Then
            Dim grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            Dim EditScum As frmEditScalamento
            If grd.Name = "grd" Then
                EditScum = New frmEditScalamento(rigaCorrente(grd))
            Else
                EditScum = New frmEditScalamento(rigaCorrente(grd))
            End If
            ' frmEditScalamento receives the bound row. After OK the row is redrawn and the flag
            ' is set here, because the dialog does not raise the grid's AfterUpdate.
            If EditScum.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'aggiorna le fs
                grd.RefreshRow()
                mModificato = True
                Me.btnApplica.Enabled = mModificato
            End If
            ' Forms shown with ShowDialog are not disposed on close, so it is released here.
            EditScum.Dispose()
        End If
    End Sub

    Private Function rigaCorrente(ByVal g As C1.Win.C1TrueDBGrid.C1TrueDBGrid) As DsVariabili.VarTableRow
        ' Takes the current item of the binding manager for the grid's DataSource and DataMember
        ' and unwraps the DataRowView to the typed VarTable row. Only the analog grids are bound
        ' to VarTable.
        Return CType(CType(g.BindingContext(g.DataSource, g.DataMember).Current, DataRowView).Row, DsVariabili.VarTableRow)
    End Function
    Private Sub grd_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grd.AfterColUpdate, grdO.AfterColUpdate
        If Not mTWS.IsTWS5 Then
            Dim grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            ' TipoDato holds the text written by var.TipoDato.ToString() at load and is parsed
            ' back to the enum. This runs on every column update, not only for IsOPC.
            Dim strTD As String = DirectCast(grd.Columns(Colonne.TipoDato.ToString).Value, String)
            Dim td As TipiDatoVar = DirectCast([Enum].Parse(GetType(TipiDatoVar), strTD), TipiDatoVar)
            ' Offset handling starts only when the edited column is IsOPC.
            If e.Column.DataColumn Is grd.Columns(Colonne.IsOPC.ToString) Then
                If CType(grd.Columns(Colonne.IsOPC.ToString).Value, Boolean) Then
                    ' Ticking IsOPC with Offset 0 asks the model for a new offset, and a scaled
                    ' value is sized as REAL whatever its own type. Example: an INT row with
                    ' Scaled False gets GetNewOffsetIndex(INT, 0); with Scaled True it gets
                    ' GetNewOffsetIndex(REAL, 0).
                    If CType(grd.Columns(Colonne.Offset.ToString).Value, Integer) = 0 Then
                        If CType(grd.Columns(Colonne.Scaled.ToString).Value, Boolean) Then
                            grd.Columns(Colonne.Offset.ToString).Value = mTWS.GetNewOffsetIndex(ZNET.Variabili.TipiDatoVar.REAL, 0)
                        Else
                            grd.Columns(Colonne.Offset.ToString).Value = mTWS.GetNewOffsetIndex(td, 0)
                        End If
                    End If
                End If
                ' Unticking IsOPC sets a positive offset back to 0. Ticking it keeps an offset
                ' that is already non-zero.
                If CType(grd.Columns(Colonne.IsOPC.ToString).Value, Boolean) = False Then
                    If CType(grd.Columns(Colonne.Offset.ToString).Value, Integer) > 0 Then
                        grd.Columns(Colonne.Offset.ToString).Value = 0
                    End If
                End If
            End If
            ' Redraws the row so any offset set in code shows at once.
            grd.RefreshRow()
        End If
    End Sub

    ''' <summary>
    ''' Digital version of the offset rule: a bit marked OPC with Offset 0 gets a BOOL-sized offset,
    ''' and unmarking it resets a positive offset to 0.
    ''' </summary>
    Private Sub grdDig_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grdD.AfterColUpdate, grdDO.AfterColUpdate
        If Not mTWS.IsTWS5 Then
            Dim grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            If e.Column.DataColumn Is grd.Columns(ColonneDig.OPC.ToString) Then
                If CType(grd.Columns(ColonneDig.OPC.ToString).Value, Boolean) Then
                    If CType(grd.Columns(ColonneDig.Offset.ToString).Value, Integer) = 0 Then
                        grd.Columns(ColonneDig.Offset.ToString).Value = mTWS.GetNewOffsetIndex(ZNET.Variabili.TipiDatoVar.BOOL, 0)
                    End If
                End If
                If CType(grd.Columns(ColonneDig.OPC.ToString).Value, Boolean) = False Then
                    If CType(grd.Columns(ColonneDig.Offset.ToString).Value, Integer) > 0 Then
                        grd.Columns(ColonneDig.Offset.ToString).Value = 0
                    End If
                End If
            End If
            grd.RefreshRow()
        End If
    End Sub

    Private Sub frmVariables_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The analog and digital grids each take half the height of tpAna by integer division, so
        ' a height of 301 gives 150 each.
        Me.grd.Height = Me.tpAna.Height \ 2
        Me.grdD.Height = Me.tpAna.Height \ 2
    End Sub

    ''' <summary>
    ''' Delegates to isOK, which returns True for any data.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return isOK()
        End Get
    End Property

    ''' <summary>
    ''' The setter only changes the flag; it neither enables nor disables Applica.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property

    ''' <summary>
    ''' Calls the apply handler directly, so it depends only on mModificato, not on whether the
    ''' button is enabled.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(btnApplica, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Analog grid columns. The handlers use the names through ToString and the positions 2 (Nome)
    ''' and 7 (Scaled).
    ''' </summary>
    Private Enum Colonne As Integer
        Modulo = 0
        TipoDato = 1
        Nome = 2
        Descrizione = 3
        UdM = 4
        IsOPC = 5
        Offset = 6
        Scaled = 7
        ISIng = 8
        FSIng = 9
        ISTec = 10
        FSTec = 11
    End Enum

    ''' <summary>
    ''' Digital grid columns, used by name through ToString.
    ''' </summary>
    Private Enum ColonneDig As Integer
        Modulo = 0
        Variabile = 1
        Nome = 2
        Descrizione = 3
        Pubblica = 4
        Offset = 5
        OPC = 6
    End Enum

    ''' <summary>
    ''' Applies and closes through OK first, so the model holds the edits before its offsets are
    ''' recalculated.
    ''' </summary>
    Private Sub btnResetOffset_Click(sender As Object, e As EventArgs) Handles btnResetOffset.Click
        btnOK.PerformClick()
        mTWS.RicalcolaOffset()
    End Sub
End Class
End Namespace
