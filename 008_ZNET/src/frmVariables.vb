' A form for editing the PLC variables of a TWS in four grids. Analog variables and digital bits
' are each split into an input view (DsVar) and an output view (DsVarOutput) by the IsInputIsaGraf
' flag. On Load, caricaTabelle fills the four DataTables from RTU1, from RTU2 (Z_RTU_FULL only)
' and from each entry of Moduli, then accepts the changes. Grid events set mModificato and keep
' the IsPublic, IsaGraf, Scaled, OPC and network-address cells consistent. Apply walks the same
' sources in the same order with one running index per table, copying Modified rows back onto the
' variable objects; IChiusura exposes the modified flag and saves through Apply.
Imports System.Data.OleDb
Imports ZNET.GestioneNodi
Imports ZNET.TestiNs
Imports ZNET.TestiNs.TestiLoc
Imports ZNET.DS
Imports ZNET.Finestre

Public Class frmVariables
    Inherits System.Windows.Forms.Form
    Implements IChiusura

    ''' <summary>
    ''' Positions of the columns in grd and grdO, used both as e.ColIndex and as Columns(index), so
    ''' the values must follow the grid's column order; Nome is 2, the index tested in
    ''' grd_BeforeColUpdate.
    ''' </summary>
    Private Enum Colonne As Integer
        Modulo
        TipoDato
        Nome
        Descrizione
        UdM
        IsPublic
        IsaGraf
        NA
        OPC
        GruppoOPC
        Movicon
        Scaled
        ISIng
        FSIng
        ISTec
        FSTec
    End Enum

    ''' <summary>
    ''' Column positions for grdD and grdDO; Nome is also 2 here, so the shared empty-name check
    ''' works for the digital grids too.
    ''' </summary>
    Private Enum ColonneDig As Integer
        Modulo
        Variabile
        Nome
        Descrizione
        IsPublic
        NA
        OPC
        GruppoOPC
        Movicon
    End Enum

    ''' <summary>
    ''' True after any committed grid edit or accepted scaling dialog; it gates Apply and is cleared
    ''' by Load, Apply and Cancel.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' Supplies the variable collections and MemoriaFlash, which hands out network address indexes.
    ''' </summary>
    Private mTWS As TWS

    ''' <summary>
    ''' Only stores the TWS; the tables are filled later, in the Load handler.
    ''' </summary>
    Public Sub New(ByVal PlcTWS As ZNET.TWS)
        MyBase.new()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mTWS = PlcTWS
    End Sub

    ''' <summary>
    ''' Appends one row per variable whose IsPlcINI is set and whose IsInputIsaGraf equals input;
    ''' all others are skipped. Rows follow the enumeration order of vars, which aggiornaTabella
    ''' depends on to pair rows with variables again.
    ''' </summary>
    Private Sub caricaTabella(ByVal tab As DsVariabili.VarTableDataTable, ByVal vars As ZNET.Variabili.Variables, ByVal modulo As String, ByVal input As Boolean)
        Dim v As Variabili.Variable
        For Each v In vars
            With v
                If .IsPlcINI AndAlso .IsInputIsaGraf = input Then
                    tab.AddVarTableRow(modulo, .IsPlcINI, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .IsOPC, .GruppoLetturaOPC, .IsIsaGraf, .NetworkAddress, .IsInputIsaGraf, .IsMovicon, .Scaled, .ISIng, .FSIng, .ISTec, .FSTec, .Retain, .Flash, .IsPublic, .UdM)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Same as caricaTabella for bits: keeps enabled bits whose owning variable's IsInputIsaGraf
    ''' equals input, in enumeration order.
    ''' </summary>
    Private Sub caricaTabellaDig(ByVal tab As DsVariabili.VarDigitalDataTable, ByVal bits As ZNET.Variabili.VariablesBit, ByVal modulo As String, ByVal input As Boolean)
        Dim b As Variabili.VariableBit
        For Each b In bits
            With b
                If .Enabled AndAlso .Variabile.IsInputIsaGraf = input Then
                    tab.AddVarDigitalRow(modulo, .Enabled, .ID, .VariabileID, .Indirizzo, .Nome, .Descrizione, .Bit, .IsOPC, .GruppoLetturaOPC, .NetworkAddress, .IsPublic, .IsMovicon)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Rows are appended to whatever the tables already hold, in the fixed order RTU1, RTU2, bus
    ''' modules; btnApplica_Click repeats exactly this order and the same conditions.
    ''' </summary>
    Private Sub caricaTabelle()
        Dim m As Moduli.Modulo
        ' Carico per ognuna delle tabelel di grafica le due relative viste. 
        ' Quella di input e quella di output
        ' Carico la tabella delle variabili dei moduli RTU
        If mTWS.IsRTU Then
            caricaTabella(DsVar.VarTable, mTWS.ModuloRTU1.Variables, "RTU1", True)
            caricaTabella(DsVarOutput.VarTable, mTWS.ModuloRTU1.Variables, "RTU1", False)
            caricaTabellaDig(DsVar.VarDigital, mTWS.ModuloRTU1.Bits, "RTU1", True)
            caricaTabellaDig(DsVarOutput.VarDigital, mTWS.ModuloRTU1.Bits, "RTU1", False)
        End If
        If mTWS.Target = TWS.TargetType.Z_RTU_FULL Then
            caricaTabella(DsVar.VarTable, mTWS.ModuloRTU2.Variables, "RTU2", True)
            caricaTabella(DsVarOutput.VarTable, mTWS.ModuloRTU2.Variables, "RTU2", False)
            caricaTabellaDig(DsVar.VarDigital, mTWS.ModuloRTU2.Bits, "RTU2", True)
            caricaTabellaDig(DsVarOutput.VarDigital, mTWS.ModuloRTU2.Bits, "RTU2", False)
        End If
        ' Carico la tabella dei moduli su asi
        For Each m In mTWS.Moduli
            ' The module's NomeTipo is the label shown in the Modulo column, so two modules of the
            ' same type get the same label.
            caricaTabella(DsVar.VarTable, m.Variables, m.NomeTipo, True)
            caricaTabella(DsVarOutput.VarTable, m.Variables, m.NomeTipo, False)
            caricaTabellaDig(DsVar.VarDigital, m.Bits, m.NomeTipo, True)
            caricaTabellaDig(DsVarOutput.VarDigital, m.Bits, m.NomeTipo, False)
        Next
        ' Marks every loaded row Unchanged, so RowState = Modified later identifies only user
        ' edits; otherwise every row would stay Added and aggiornaTabella would copy nothing back.
        DsVar.VarTable.AcceptChanges()
        DsVarOutput.VarTable.AcceptChanges()
        DsVar.VarDigital.AcceptChanges()
        DsVarOutput.VarDigital.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Captions are assigned by column name, so they do not depend on the Colonne positions. The
    ''' tables are loaded afterwards and the form starts with no pending change.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Traduco i nomi di colonna
        With Me.grd
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("TipoDato").Caption = TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiLoc.IntestazioniTabelle.UdM
            .Columns("IsPublic").Caption = TestiLoc.IntestazioniTabelle.IsPublic
            .Columns("NetworkAddress").Caption = TestiLoc.IntestazioniTabelle.NetworkAddress
            .Columns("GruppoLetturaOPC").Caption = TestiLoc.IntestazioniTabelle.GruppoLetturaOPC
            .Columns("Scaled").Caption = TestiLoc.IntestazioniTabelle.Scaled
            .Columns("ISIng").Caption = TestiLoc.IntestazioniTabelle.ISIng
            .Columns("ISTec").Caption = TestiLoc.IntestazioniTabelle.ISTec
            .Columns("FSIng").Caption = TestiLoc.IntestazioniTabelle.FSIng
            .Columns("FSTec").Caption = TestiLoc.IntestazioniTabelle.FSTec
        End With
        With Me.grdO
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("TipoDato").Caption = TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdM").Caption = TestiLoc.IntestazioniTabelle.UdM
            .Columns("IsPublic").Caption = TestiLoc.IntestazioniTabelle.IsPublic
            .Columns("NetworkAddress").Caption = TestiLoc.IntestazioniTabelle.NetworkAddress
            .Columns("GruppoLetturaOPC").Caption = TestiLoc.IntestazioniTabelle.GruppoLetturaOPC
            .Columns("Scaled").Caption = TestiLoc.IntestazioniTabelle.Scaled
            .Columns("ISIng").Caption = TestiLoc.IntestazioniTabelle.ISIng
            .Columns("ISTec").Caption = TestiLoc.IntestazioniTabelle.ISTec
            .Columns("FSIng").Caption = TestiLoc.IntestazioniTabelle.FSIng
            .Columns("FSTec").Caption = TestiLoc.IntestazioniTabelle.FSTec
        End With
        With Me.grdD
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("Variabile").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("IsPublic").Caption = TestiLoc.IntestazioniTabelle.IsPublic
            .Columns("NetworkAddress").Caption = TestiLoc.IntestazioniTabelle.NetworkAddress
            .Columns("GruppoLetturaOPC").Caption = TestiLoc.IntestazioniTabelle.GruppoLetturaOPC
        End With
        With Me.grdDO
            .Columns("Modulo").Caption = TestiLoc.IntestazioniTabelle.Modulo
            .Columns("Variabile").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("IsPublic").Caption = TestiLoc.IntestazioniTabelle.IsPublic
            .Columns("NetworkAddress").Caption = TestiLoc.IntestazioniTabelle.NetworkAddress
            .Columns("GruppoLetturaOPC").Caption = TestiLoc.IntestazioniTabelle.GruppoLetturaOPC
        End With
        ' Loading happens after the captions are set; the flag is then cleared so the form opens
        ' with Apply disabled.
        caricaTabelle()
        mModificato = False
        btnApplica.Enabled = False
        ' Opens on the first page; the help handlers use the selected page's Tag as the topic.
        tc.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Uses the same filter as caricaTabella, so the n-th matching variable pairs with row n of
    ''' tab. Because i is ByRef, the count carries across calls: if RTU1 has 3 matching inputs they
    ''' use rows 0 to 2, i ends at 3, and the first bus module starts at row 3. tab.Item(i) indexes
    ''' the table itself, not the grid's sorted view.
    ''' </summary>
    Private Sub aggiornaTabella(ByVal tab As DsVariabili.VarTableDataTable, ByVal vars As ZNET.Variabili.Variables, ByVal input As Boolean, ByRef i As Integer)
        Dim v As Variabili.Variable
        Dim r As DsVariabili.VarTableRow
        For Each v In vars
            If v.IsPlcINI AndAlso v.IsInputIsaGraf = input Then
                r = tab.Item(i)
                ' Only rows the user edited are copied, and only the editable fields; Modulo,
                ' TipoDato, ID and the filter flags are never written back.
                If r.RowState = DataRowState.Modified Then
                    ' Aggiorno l'oggetto a seconda delle modifiche apportate
                    With v
                        .Nome = r.Nome
                        .Descrizione = r.Descrizione
                        .UdM = r.UdM
                        .IsPublic = r.IsPublic
                        .IsIsaGraf = r.IsIsaGraf
                        .NetworkAddress = r.NetworkAddress
                        .IsOPC = r.IsOPC
                        .GruppoLetturaOPC = r.GruppoLetturaOPC
                        .IsMovicon = r.IsMovicon
                        .Scaled = r.Scaled
                        .ISIng = r.ISIng
                        .FSIng = r.FSIng
                        .ISTec = r.ISTec
                        .FSTec = r.FSTec
                    End With
                End If
                r = Nothing
                ' Advanced for every matching variable, edited or not, so the pairing stays
                ' aligned for the following variables.
                i += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Digital counterpart of aggiornaTabella, with the same running-index pairing over enabled
    ''' bits filtered by the owning variable's IsInputIsaGraf.
    ''' </summary>
    Private Sub aggiornaTabellaDig(ByVal tab As DsVariabili.VarDigitalDataTable, ByVal bits As ZNET.Variabili.VariablesBit, ByVal input As Boolean, ByRef i As Integer)
        Dim b As Variabili.VariableBit
        Dim r As DsVariabili.VarDigitalRow
        For Each b In bits
            If b.Enabled AndAlso b.Variabile.IsInputIsaGraf = input Then
                r = tab(i)
                If r.RowState = DataRowState.Modified Then
                    ' Aggiorno l'oggetto a seconda delle modifiche apportate
                    With b
                        .Nome = r.Nome
                        .Descrizione = r.Descrizione
                        .IsOPC = r.IsOPC
                        .GruppoLetturaOPC = r.GruppoLetturaOPC
                        .IsPublic = r.IsPublic
                        .IsMovicon = r.IsMovicon
                        .NetworkAddress = r.NetworkAddress
                    End With
                End If
                r = Nothing
                i += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing unless mModificato is set; it is also called with Nothing arguments by
    ''' btnOK_Click and Salva.
    ''' </summary>
    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        Dim m As Moduli.Modulo
        If mModificato Then
            Dim iTbAna, iTbDig As Integer
            Dim iTbAnaOut, iTbDigOut As Integer
            iTbAna = 0
            iTbDig = 0
            iTbAnaOut = 0
            iTbDigOut = 0
            ' Same sequence as caricaTabelle: RTU1, then RTU2 for Z_RTU_FULL targets, then the bus
            ' modules. One running index per table keeps each variable paired with its row.
            If mTWS.IsRTU Then
                aggiornaTabella(DsVar.VarTable, mTWS.ModuloRTU1.Variables, True, iTbAna)
                aggiornaTabella(DsVarOutput.VarTable, mTWS.ModuloRTU1.Variables, False, iTbAnaOut)
                aggiornaTabellaDig(DsVar.VarDigital, mTWS.ModuloRTU1.Bits, True, iTbDig)
                aggiornaTabellaDig(DsVarOutput.VarDigital, mTWS.ModuloRTU1.Bits, False, iTbDigOut)
            End If
            If mTWS.Target = TWS.TargetType.Z_RTU_FULL Then
                aggiornaTabella(DsVar.VarTable, mTWS.ModuloRTU2.Variables, True, iTbAna)
                aggiornaTabella(DsVarOutput.VarTable, mTWS.ModuloRTU2.Variables, False, iTbAnaOut)
                aggiornaTabellaDig(DsVar.VarDigital, mTWS.ModuloRTU2.Bits, True, iTbDig)
                aggiornaTabellaDig(DsVarOutput.VarDigital, mTWS.ModuloRTU2.Bits, False, iTbDigOut)
            End If
            For Each m In mTWS.Moduli
                aggiornaTabella(DsVar.VarTable, m.Variables, True, iTbAna)
                aggiornaTabella(DsVarOutput.VarTable, m.Variables, False, iTbAnaOut)
                aggiornaTabellaDig(DsVar.VarDigital, m.Bits, True, iTbDig)
                aggiornaTabellaDig(DsVarOutput.VarDigital, m.Bits, False, iTbDigOut)
            Next
            ' Accepting after the copy returns edited rows to Unchanged, so a later Apply copies
            ' only newer edits.
            DsVar.VarTable.AcceptChanges()
            DsVarOutput.VarTable.AcceptChanges()
            DsVar.VarDigital.AcceptChanges()
            DsVarOutput.VarDigital.AcceptChanges()
            mModificato = False
            btnApplica.Enabled = mModificato
        End If
    End Sub

    ''' <summary>
    ''' Pending edits are applied before closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Edits made in the grids live only in the DataSets, which only Apply copies to the variables,
    ''' so clearing the flag and closing leaves the objects untouched.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Always true, so DatiOK never blocks closing.
    ''' </summary>
    Private Function OK() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' F1 opens the help topic named by the selected page's Tag; each page needs a Tag, since
    ''' ToString is called on it.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ZNET.Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ZNET.Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Raised after a grid commits a row to its DataTable, for all four grids.
    ''' </summary>
    Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterUpdate, grdD.AfterUpdate, grdO.AfterUpdate, grdDO.AfterUpdate
        ' Il datagrid fa le modifiche al dataset 
        mModificato = True
        btnApplica.Enabled = mModificato
    End Sub

    ''' <summary>
    ''' Cancels the commit when the Nome column (index 2 in both enums) is left empty, so the cell
    ''' keeps its previous value.
    ''' </summary>
    Private Sub grd_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles grd.BeforeColUpdate, grdD.BeforeColUpdate, grdDO.BeforeColUpdate, grdO.BeforeColUpdate
        Dim c As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        If e.ColIndex = 2 AndAlso c.Columns(2).Text = String.Empty Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Only the Scaled column button of the analog grids opens the scaling editor; other button
    ''' columns are ignored.
    ''' </summary>
    Private Sub grd_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grd.ButtonClick, grdO.ButtonClick
        Dim currCell As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim editor As frmEditScalamento
        If e.ColIndex = Colonne.Scaled Then
            currCell = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)

            ' The edited row is the one the grid shows at Row, whatever its sort.
            editor = New frmEditScalamento(CType(CType(currCell(currCell.Row), DataRowView).Row, DsVariabili.VarTableRow))
            If (editor.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                ' After the dialog, a scaled variable is forced into IsaGraf. If it is also OPC,
                ' it becomes public and receives an IO network address when it has none (0). An
                ' unscaled, non-public variable has its address reset to 0.
                If currCell.Columns(Colonne.Scaled).Value Then
                    currCell.Columns(Colonne.IsaGraf).Value = True
                    If currCell.Columns(Colonne.OPC).Value Then
                        currCell.Columns(Colonne.IsPublic).Value = True
                        If CInt(currCell.Columns(Colonne.NA).Value) = 0 Then
                            currCell.Columns(Colonne.NA).Value = mTWS.MemoriaFlash.GetIndexNA(TWS.TipoIndiceNA.IO)
                        End If
                    End If
                Else
                    If Not CBool(currCell.Columns(Colonne.IsPublic).Value) Then
                        currCell.Columns(Colonne.NA).Value = 0
                    End If
                End If
                ' Redraws the row so the values written through Columns are shown; the change
                ' counts as a modification even though the grid may not raise AfterUpdate for it.
                currCell.RefreshRow()
                mModificato = True
                btnApplica.Enabled = mModificato
            End If
            ' The editor is disposed whatever the result, since a form shown with ShowDialog is
            ' not disposed on close.
            editor.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the analog flags consistent after each cell edit. For example, unchecking IsaGraf
    ''' clears IsPublic and Scaled, and the rule below then resets a positive NA to 0. Checking
    ''' IsPublic with NA = 0 sets IsaGraf and allocates an IO address.
    ''' </summary>
    Private Sub grd_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grd.AfterColUpdate, grdO.AfterColUpdate
        Dim c As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Select Case e.ColIndex
            Case Colonne.OPC
                If c.Columns(Colonne.OPC).Value AndAlso c.Columns(Colonne.Scaled).Value Then
                    c.Columns(Colonne.IsPublic).Value = True
                End If
            Case Colonne.IsaGraf
                If Not CBool(c.Columns(Colonne.IsaGraf).Value) Then
                    c.Columns(Colonne.IsPublic).Value = False
                    c.Columns(Colonne.Scaled).Value = False
                End If
            Case Colonne.IsPublic
                If c.Columns(Colonne.IsPublic).Value Then
                    c.Columns(Colonne.IsaGraf).Value = True
                End If
                ' Un-publishing a scaled variable also drops OPC, mirroring the rule that a scaled
                ' OPC variable must be public.
                If Not CBool(c.Columns(Colonne.IsPublic).Value) AndAlso c.Columns(Colonne.Scaled).Value Then
                    c.Columns(Colonne.OPC).Value = False
                End If
        End Select
        ' These rules run for any edited column, so after every edit a public variable has IsaGraf
        ' set and an address, and a non-public one has NA = 0.
        If c.Columns(Colonne.IsPublic).Value Then
            c.Columns(Colonne.IsaGraf).Value = True
        End If
        If c.Columns(Colonne.IsPublic).Value AndAlso CInt(c.Columns(Colonne.NA).Value) = 0 Then
            c.Columns(Colonne.NA).Value = mTWS.MemoriaFlash.GetIndexNA(TWS.TipoIndiceNA.IO)
        End If
        If Not CBool(c.Columns(Colonne.IsPublic).Value) AndAlso CInt(c.Columns(Colonne.NA).Value) > 0 Then
            c.Columns(Colonne.NA).Value = 0
        End If
        c.RefreshRow()
    End Sub

    ''' <summary>
    ''' Digital rules: OPC implies public, un-publishing drops OPC, and the address follows
    ''' IsPublic, allocated from the PLC index kind rather than IO.
    ''' </summary>
    Private Sub grdDig_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grdD.AfterColUpdate, grdDO.AfterColUpdate
        Dim c As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Select Case e.ColIndex
            Case ColonneDig.OPC
                If c.Columns(ColonneDig.OPC).Value Then
                    c.Columns(ColonneDig.IsPublic).Value = True
                End If
            Case ColonneDig.IsPublic
                If Not CBool(c.Columns(ColonneDig.IsPublic).Value) Then
                    c.Columns(ColonneDig.OPC).Value = False
                End If
        End Select
        If c.Columns(ColonneDig.IsPublic).Value AndAlso CInt(c.Columns(ColonneDig.NA).Value) = 0 Then
            c.Columns(ColonneDig.NA).Value = mTWS.MemoriaFlash.GetIndexNA(TWS.TipoIndiceNA.PLC)
        End If
        If Not CBool(c.Columns(ColonneDig.IsPublic).Value) AndAlso CInt(c.Columns(ColonneDig.NA).Value) > 0 Then
            c.Columns(ColonneDig.NA).Value = 0
        End If
        c.RefreshRow()
    End Sub

    ''' <summary>
    ''' grd and grdD each take half of the analog page's height, with integer division (a 401-pixel
    ''' page gives 200 each); the output grids are not resized here.
    ''' </summary>
    Private Sub frmVariables_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Ridisegno le griglie
        Me.grd.Height = Me.tpAna.Height \ 2
        Me.grdD.Height = Me.tpAna.Height \ 2
    End Sub

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get
    End Property

    ''' <summary>
    ''' Setting the flag does not update btnApplica, and a false value makes the next Salva skip
    ''' saving.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
        End Set
    End Property

    ''' <summary>
    ''' Saves through the Apply logic, so it writes nothing while Modificato is false.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub

End Class
