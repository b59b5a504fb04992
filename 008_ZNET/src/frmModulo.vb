' Shows and edits the settings of one module of a TWS project. The constructor picks a
' configuration control and a test control from the module's version and type, docks them into
' tabs and stores a help topic path in Tag. On load, the module's variables and bits are copied
' into the grid datasets and the numeric fields are filled. Any edit sets mModificato and
' refreshes the OK and Apply buttons through isOK. Applying writes fields and dataset rows back
' into the module by position and then calls the hosted control's CtlToModulo; closing, cancelling
' or leaving the test tab first stops any running test.
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1List
Imports ZNET.Moduli
Imports Landador.Controlli
Imports ZNET.Variabili
Imports ZNET.Config
Imports System.Windows.Forms
Imports ZNET.Moduli.Controlli

Public Class frmModulo
    Implements IChiusura

    ''' <summary>
    ''' Set by modifica on any edit and cleared at the end of load, after a successful apply and on
    ''' cancel; Apply is enabled only while it is True.
    ''' </summary>
    Private mModificato As Boolean
    Private mTws As TWS
    Private mLog As Landador.McLog.Log

    ''' <summary>
    ''' Both stay Nothing when no Case in the constructor matches, for example the User case;
    ''' frm_Load then removes the matching tabs.
    ''' </summary>
    Private ctlMod As UserControl
    Private ctlModTest As UserControl

    ''' <summary>
    ''' Shows validation messages next to the text boxes; checkIndirizzo and modifica set or clear
    ''' them.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)


    Private mModulo As Modulo

    ''' <summary>
    ''' The module gets a back-reference to this form through RefForm, which frm_Closed clears
    ''' again.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        mModulo = m
        m.RefForm = Me
        mTws = t
        mLog = l

        Me.chkShowAllVar.Checked = t.Opzioni.ShowAllVar

        ' Help topic path; the matching Case appends the module's type name and the ".htm" suffix
        ' is added after the Select.
        Dim hs As String = "Guida/Manuali"

        ' The key is Versione * 255 + Tipo: Versione 0 with Tipo 6 gives 6 and selects ctlZ4TC,
        ' while Versione 1 with Tipo 6 gives 255 + 6 = 261 and selects ctlZ4TC_1; likewise &H10D =
        ' 269 = 255 + 14 is Versione 1 of Tipo &HE.
        Select Case m.Versione * &HFF + m.Tipo
            Case 1 ' ZDIN
                ctlMod = New ctlZDIN(t, m, l)
                ctlModTest = New ctlZDIN_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case 2 ' ZDOUT
                ctlMod = New ctlZDOUT(t, m, l)
                ctlModTest = New ctlZDOUT_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case 3 'ZDAQ
                ctlMod = New ctlZDAQ(t, m, l)
                ctlModTest = New ctlZDAQ_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case 4 'ZPID
                ctlMod = New ctlZPID(t, m, l)
                ctlModTest = New ctlZPID_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &HFF + 6 ' Z4TC 1
                ctlMod = New ctlZ4TC_1(t, m, l)
                ctlModTest = New ctlZ4TC_1_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case 6 'Z4TC
                ctlMod = New ctlZ4TC(t, m, l)
                ctlModTest = New ctlZ4TC_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case 7 'Z4AI
                ctlMod = New ctlZ4AI(t, m, l)
                ctlModTest = New ctlZ4AI_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &HFF + 7   'Z4AI 1
                ctlMod = New ctlZ4AI_1(t, m, l)
                ctlModTest = New ctlZ4AI_1_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case 10 ' Z10DIN
                ctlMod = New ctlZ10DIN(t, m, l)
                ctlModTest = New ctlZ10DIN_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &HD 'Z10DOUT
                ctlMod = New ctlZ10DOUT(t, m, l)
                ctlModTest = New ctlZ10DOUT_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &HE ' Z8AI
                ctlMod = New ctlZ8AI(t, m, l)
                ctlModTest = New ctlZ8AI_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H10D ' Z8AI 1
                ctlMod = New ctlZ8AI_1(t, m, l)
                ctlModTest = New ctlZ8AI_1_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &HF ' Z3AO
                ctlMod = New ctlZ3AO(t, m, l)
                ctlModTest = New ctlZ3AO_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &HFF + &HF 'Z3AO Revisione 1
                ctlMod = New ctlZ3AO_1(t, m, l)
                ctlModTest = New ctlZ3AO_1_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H10 ' ZDIO
                ctlMod = New ctlZDIO(t, m, l)
                ctlModTest = New ctlZDIO_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H13 ' Z203
                ctlMod = New ctlZ203(t, m, l)
                ctlModTest = New ctlZ203_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H47 'Z203_1
                ctlMod = New ctlZ203_1(t, m, l)
                ctlModTest = New ctlZ203_1_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H49 ' Z204
                ctlMod = New ctlZ204(t, m, l)
                ctlModTest = New ctlZ204_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H50 ' Z4DI2AI2DO
                ctlMod = New ctlZ4DI2AI2DO(t, m, l)
                ctlModTest = New ctlZ4DI2AI2DO_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H16 'Z4RTD2
                ctlMod = New ctlZ4RTD2(t, m, l)
                ctlModTest = New ctlZ4RTD2_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H17 ' ZSG
                ctlMod = New ctlZSG(t, m, l)
                ctlModTest = New ctlZSG_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H18 '8TC
                ctlMod = New ctlZ8TC(t, m, l)
                ctlModTest = New ctlZ8TC_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H1A ' 203T
                ctlMod = New ctlS203T(t, m, l)
                ctlModTest = New ctlS203T_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H29
                ctlMod = New ctlS203TA(t, m, l)
                ctlModTest = New ctlS203TA_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H4F
                ctlMod = New ctlS203TAD(t, m, l)
                ctlModTest = New ctlS203TAD_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H19  'S311
                ctlMod = New ctlS311(t, m, l)
                ctlModTest = New ctlS311_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H26   'S311D
                ctlMod = New ctlS311D(t, m, l)
                ctlModTest = New ctlS311D_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H25   'S401S
                ctlMod = New ctlS401s(t, m, l)
                ctlModTest = New ctlS401s_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H20 ' ZC24DI
                ctlMod = New ctlZC24DI(t, m, l)
                ctlModTest = New ctlZC24DI_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H21 ' ZC24DO
                ctlMod = New ctlZC24DO(t, m, l)
                ctlModTest = New ctlZC24DO_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H22 ' ZC16DI8DO
                ctlMod = New ctlZC16DI8DO(t, m, l)
                ctlModTest = New ctlZC16DI8DO_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            Case &H42 'ZDAQPID
                ctlMod = New ctlZDAQPID(t, m, l)
                ctlModTest = New ctlZDAQPID_Test(t, m, l)
                hs &= "/" & m.NomeTipo

            ' Both RTU cases point to the same fixed help topic instead of using NomeTipo.
            Case &H3E9 'ZRTU
                ctlMod = New ctlRTU(t, m, l)
                ctlModTest = New ctlRTU_Test(t, m, l)
                hs &= "/Z-RTU"

            Case &H3EA 'ZRTU 2
                ctlMod = New ctlRTU2(t, m, l)
                ctlModTest = New ctlRTU2_Test(t, m, l)
                hs &= "/Z-RTU"

            ' Only the help path is set, so neither control exists and the load removes the
            ' program and test tabs.
            Case -2 ' User
                hs &= "/User"
        End Select

        Me.Tag = hs & ".htm"


        If Not ctlMod Is Nothing Then
            ctlMod.Dock = DockStyle.Fill
            Me.tpProg.Controls.Add(ctlMod)
            ' Routes edits made inside the hosted control to modifica so they enable Apply;
            ' frm_Closed removes this handler.
            AddHandler ctlMod.TextChanged, AddressOf modifica


        End If
        If Not ctlModTest Is Nothing Then
            ctlModTest.Dock = DockStyle.Fill
            Me.tpTest.Controls.Add(ctlModTest)
        End If
    End Sub

  
    Protected Sub frm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Config.IsJack = False

        'libero la reference
        mModulo.RefForm = Nothing

        ' Stops a test still running on the test control before the form goes away.
        checkTestEnd()
        If Not ctlMod Is Nothing Then RemoveHandler ctlMod.TextChanged, AddressOf modifica
    End Sub
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Column captions are replaced with localized texts; the column keys must match the grid
        ' layout or Columns() fails.
        With dgVarDig
            .Columns("Descrizione").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.DescrizioneUtente
            .Columns("Contenuto").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("Variabile").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Indirizzo").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Indirizzo
            .Columns("Enabled").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Nome
        End With

        With dgVar
            .Columns("Indirizzo").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Indirizzo
            .Columns("Descrizione Utente").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.DescrizioneUtente
            .Columns("DescrizioneFissa").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("TipoDato").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Enabled").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("TipoIO").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Input
        End With

        ' dgVar goes through mVarBindingSource so the Filter set in impostaFiltro applies, while
        ' dgVarDig binds straight to the VarBit table and is never filtered.
        dgVar.SetDataBinding(mVarBindingSource, String.Empty, True)
        dgVarDig.SetDataBinding(mDsVarBase, "VarBit", True)


        Me.Text = mModulo.ToString
        lblNomeModulo.Text = Me.Text
        txtScanRate.Text = mModulo.ScanRate
        txtIndirizzo.Text = mModulo.Indirizzo

        txtBloccoMassimo.Text = mModulo.BloccoMax
        txtRefreshTime.Text = mModulo.RefreshTime
        chkInverted.Checked = mModulo.Inverted

        ' In Isagraf projects the scan rate, block size and inverted-word fields and the Input
        ' column are hidden.
        If (mTws.TipoProgetto = TipiProgetto.Isagraf) Then
            txtScanRate.Visible = False
            txtBloccoMassimo.Visible = False
            chkInverted.Visible = False
            lblBlocco.Visible = False
            lblFrequenza.Visible = False
            lblWordInvertite.Visible = False

            dgVar.Splits(0).DisplayColumns("Input").Visible = False
        End If


        'carico le var

        Dim impostazioni As ImpostazioniModulo = mModulo.ImpostazioniModulo
        ' i walks ImpostazioniModulo.Variables in step with mModulo.Variables, so both lists must
        ' have the same order and at least as many settings entries as variables.
        Dim i As Integer = 0
        For Each var As Variabili.Variable In mModulo.Variables

            Dim varDS As Variabili.Variable = var
            Dim desc As String
            Select Case ZNET.Config.Language
                Case ZNET.Config.Languages.English
                    desc = varDS.DescrizioneFissaEN
                Case Else
                    desc = varDS.DescrizioneFissa
            End Select

            ' Rows are added in the order of mModulo.Variables, so row i matches Variables(i);
            ' salvataggio relies on this when copying back by index.
            mDsVarBase.Var.AddVarRow( _
            varDS.Enabled, _
            varDS.Indirizzo, _
            varDS.ID, _
            varDS.TipoDato.ToString, _
            varDS.Nome, _
            varDS.Descrizione, _
            varDS.TipoIO, _
            desc, _
            impostazioni.Variables(i).Enabled)
            i = i + 1
        Next


        ' The filter is applied only after all rows exist.
        impostaFiltro()


        'carico le bit
        If mModulo.Bits.Count = 0 Then
            ' Tab index 3 is removed before the test and program tabs, so it still refers to the
            ' original page order; moving this after the later removals would drop the wrong page.
            TC.TabPages.Remove(Me.TC.TabPages.Item(3))
        Else
            For Each bit As Variabili.VariableBit In mModulo.Bits
                Dim bitDS As Variabili.VariableBit = bit
                mDsVarBase.VarBit.AddVarBitRow( _
                    bitDS.ID, _
                    bitDS.VariabileID, _
                    bitDS.Indirizzo, _
                    bitDS.Bit, _
                    bitDS.Enabled, _
                    bitDS.Nome, _
                    bitDS.Descrizione)
            Next
        End If

        If ctlModTest Is Nothing Then
            TC.TabPages.Remove(Me.tpTest)
        End If
        If ctlMod Is Nothing Then
            ' The second page is selected before the first is removed, so the selection never
            ' stays on the removed page.
            Me.TC.TabPages(1).Select()
            TC.TabPages.RemoveAt(0)
        End If


        ' Filling the text boxes above raised TextChanged and ran modifica, so the flag is reset
        ' here to start unmodified.
        mModificato = False
        statoPulsanti()
    End Sub

    'aggiornamento stato Pulsanti
    Private Sub statoPulsanti()
        ' OK needs only valid input; Apply also needs unsaved edits.
        Me.btnOK.Enabled = isOK
        Me.btnApplica.Enabled = Me.btnOK.Enabled AndAlso Me.mModificato

    End Sub

    Private Sub salvataggio()
        Dim Ris As Boolean = (mModulo.Indirizzo <> Integer.Parse(txtIndirizzo.Text))
        mModulo.ScanRate = Integer.Parse(txtScanRate.Text)
        mModulo.RefreshTime = Integer.Parse(txtRefreshTime.Text)

        ' In Zenon projects every project variable that pointed at the old module address is moved
        ' to the new one; this must run while mModulo.Indirizzo still holds the old value.
        If mTws.TipoProgetto = TipiProgetto.Zenon Then
            If Ris Then
                ' Modifica indirizzo modulo nelle istanze
                For Each var As Variabili.Variabile In mTws.Variabili
                    If (var.IndirizzoModulo = mModulo.Indirizzo) Then
                        var.IndirizzoModulo = Integer.Parse(txtIndirizzo.Text)
                    End If
                Next
            End If
        End If

        mModulo.Indirizzo = Integer.Parse(txtIndirizzo.Text)


        ' Copies grid edits back by position, relying on the row order built in frm_Load.
        For i As Integer = 0 To mModulo.Variables.Count - 1
            Dim var As Variable = mModulo.Variables(i)
            Dim vardb As DS.DsVarBase.VarRow = mDsVarBase.Var.Item(i)
            var.Enabled = vardb.Enabled
            var.Nome = vardb.Nome
            var.Descrizione = vardb.Descrizione
            var.TipoIO = CType(vardb.TipoIO, TypeIO)
        Next

        For i As Integer = 0 To mModulo.Bits.Count - 1
            Dim var As VariableBit = mModulo.Bits(i)
            Dim vardb As DS.DsVarBase.VarBitRow = mDsVarBase.VarBit.Item(i)
            var.Enabled = vardb.Enabled
            var.Nome = vardb.Nome
            var.Descrizione = vardb.Descrizione
            ' For Codesys, enabling a bit also enables its parent variable and clears that
            ' variable's name; otherwise enabling a bit only enables the parent.
            If mTws.IsCodesys Then
                If (var.Enabled = True) Then
                    var.Variabile.Enabled = True
                    var.Variabile.Nome = String.Empty
                End If
            Else
                If var.Enabled Then var.Variabile.Enabled = True
            End If

            ' Pushes the parent variable's possibly changed name back into its Var row, located by
            ' the variable's Index, so the grid shows it.
            mDsVarBase.Var.Item(var.Variabile.Index).Nome = var.Variabile.Nome
            vardb = Nothing
        Next

        ' When the address changed, the MDI parent is asked to refresh its module list; the cast
        ' fails if the parent does not implement IAggiornaModuli.
        If (Ris) Then DirectCast(Me.MdiParent, IAggiornaModuli).AggiornaModuli()
       
    End Sub
    Private ReadOnly Property isOK() As Boolean
        Get
            ' Integer.Parse throws on an empty or non-numeric address; the catch turns that into
            ' False, which disables OK and Apply.
            Try
                Dim ris As Boolean = txtScanRate.IsValid AndAlso _
                    txtRefreshTime.IsValid AndAlso _
                    checkIndirizzo(Integer.Parse(txtIndirizzo.Text))

                ' The hosted control adds its own validation through IctlModulo.IsOK.
                If Not ctlMod Is Nothing Then
                    ris = ris AndAlso DirectCast(ctlMod, IctlModulo).IsOK
                End If
                Return ris

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Shared by grid updates, the text boxes and the hosted control's TextChanged; only
    ''' RegExTextBox2 senders get their error marker updated.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgVar.AfterColUpdate, dgVar.AfterUpdate, dgVarDig.AfterUpdate, txtRefreshTime.TextChanged, txtIndirizzo.TextChanged, txtScanRate.TextChanged
        If (TypeOf sender Is Landador.Controlli.RegExTextBox2) Then
            Dim rtb As RegExTextBox2 = CType(sender, RegExTextBox2)
            If (rtb.IsValid) Then
                mEP.SetError(rtb, String.Empty)
            Else
                mEP.SetError(rtb, rtb.GetErrorMessage)
            End If
        End If

        mModificato = True
        statoPulsanti()
    End Sub

    Private Sub dgVar_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles dgVar.AfterColUpdate
        ' When "Abilita" is ticked on a row with an empty name, the module supplies a default name
        ' from the row's ID.
        If e.Column.Name = "Abilita" AndAlso _
            CBool(dgVar.Columns("Abilita").CellValue(dgVar.Row)) AndAlso _
            String.IsNullOrEmpty(CStr(dgVar.Columns("Nome").CellValue(dgVar.Row))) Then
            dgVar.Columns("Nome").Value = mModulo.GetVariableName(DirectCast(dgVar(dgVar.Row), DataRowView)("ID").ToString)
        End If
    End Sub

    Private Sub dgVarDig_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles dgVarDig.AfterColUpdate
        ' Same default-name rule for the bit grid, keyed on the "Abilitato" column.
        If e.Column.Name = "Abilitato" AndAlso _
            CBool(dgVarDig.Columns("Abilitato").CellValue(dgVarDig.Row)) AndAlso _
            String.IsNullOrEmpty(CStr(dgVarDig.Columns("Nome").CellValue(dgVarDig.Row))) Then
            dgVarDig.Columns("Nome").Value = mModulo.GetVariableName(CStr(dgVarDig.Columns("ID").CellValue(dgVarDig.Row)))
        End If
    End Sub

    ''' <summary>
    ''' Stops any test and clears the pending flag before closing; dataset edits are not written
    ''' back to the module.
    ''' </summary>
    Protected Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        checkTestEnd()
        mModificato = False
        btnApplica.Enabled = mModificato
        Me.Close()
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Applies and then closes; the apply step does nothing if there are no pending edits.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub


    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' The test is stopped before anything is saved, even when there is nothing to save.
        checkTestEnd()
        If Me.mModificato Then
            salvataggio()
            ' The hosted control writes its state after salvataggio, so its values are applied
            ' last.
            If Not ctlMod Is Nothing Then DirectCast(ctlMod, IctlModulo).CtlToModulo(mModulo)
            Me.lblNomeModulo.Text = mModulo.ToString
            mModificato = False
            statoPulsanti()
        End If
    End Sub

    Private Function checkIndirizzo(ByVal indirizzo As Integer) As Boolean
        Dim ris As Boolean = True

        ' Returns True without checks while no module is attached.
        If mModulo Is Nothing Then Return True

        ' An unchanged address is always accepted; a new one must not already be used in the
        ' project.
        If indirizzo <> mModulo.Indirizzo Then
            ris = Not mTws.IsIndirizzoPresente(indirizzo)
        End If

     
        If ris Then
            mEP.SetError(txtIndirizzo, String.Empty)
        Else
            mEP.SetError(txtIndirizzo, TestiNs.TestiLoc.frmModuli.AddressAlreadyPresent)
        End If

        Return ris

    End Function

    ''' <summary>
    ''' The option lives in the project options, so the constructor's initial value and later
    ''' toggles persist beyond this form.
    ''' </summary>
    Private Sub chkShowAllVar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAllVar.CheckedChanged
        If (Not mTws Is Nothing) Then
            mTws.Opzioni.ShowAllVar = chkShowAllVar.Checked
            impostaFiltro()
        End If
    End Sub

    Private Sub impostaFiltro()
        If (Not mTws Is Nothing) AndAlso (Not mDsVarBase Is Nothing) Then
            dgVar.AllowFilter = False
            ' With ShowAllVar every variable row is shown; otherwise the binding source filter
            ' hides the rest.
            If mTws.Opzioni.ShowAllVar Then
                mVarBindingSource.Filter = String.Empty
            Else
                ' Without ShowAllVar, only rows that are enabled, or enabled by default (IsDefault),
                ' stay visible.
                mVarBindingSource.Filter = "Enabled = True OR IsDefault = True"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The show-all checkbox is visible only on the variables tab, and leaving the test tab stops
    ''' any running test.
    ''' </summary>
    Private Sub TC_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC.SelectedPageChanged
        If Me.TC.TabPages.Count > 0 Then
            Me.chkShowAllVar.Visible = (Me.TC.SelectedPage.Name = "tpVARS")

            If Me.TC.SelectedPage.Name <> "tpTest" Then
                checkTestEnd()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the test only when a test control exists; CancelTest is called even if no test is
    ''' running.
    ''' </summary>
    Private Sub checkTestEnd()
        If Not Me.ctlModTest Is Nothing Then
            DirectCast(ctlModTest, IctlModuloTest).CancelTest()
        End If
    End Sub

    ''' <summary>
    ''' Lets the parent check validity through IChiusura with the same rules as the OK button.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return isOK
        End Get
    End Property
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
        End Set
    End Property
    ''' <summary>
    ''' Lets the parent save without closing, following the same path as the Apply button.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reloads only the hosted control from the module and selects the first tab; the variable
    ''' grids and text boxes are not reloaded.
    ''' </summary>
    Public Sub Reload()
        'reload...
        If Not Me.ctlMod Is Nothing Then DirectCast(ctlMod, IctlModulo).ModuloToCtl(mModulo)

        Me.TC.TabPages(0).Select()
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F1 opens the same help topic as the help button.
        If e.KeyCode = Keys.F1 Then
            loadHelp()
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        loadHelp()
    End Sub

    Private Sub loadHelp()
        ' Tag holds the help path set in the constructor; nothing is shown while it is Nothing.
        If Not Me.Tag Is Nothing Then
            HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

End Class
