' Hosts the editor for one module: a module-specific settings control, a test control, and two
' grids listing the module's variables and bit variables. The constructor chooses the controls and
' the help page from the module's version and type, and the Load handler copies the module's
' settings and variables into text boxes and into the rows of mDsVarBase. Edits in either place
' set mModificato, which drives the OK and Apply buttons. Apply writes the rows back to the module
' through salvataggio and then lets the settings control write its own fields. Leaving the test
' tab, cancelling or disposing always cancels any running test.
Imports ZNET.Variabili
Imports ZNET.DS
Imports C1.win.C1TrueDBGrid
Imports Landador.Controlli
Imports Landador.Extensions
Namespace Finestre
Public Class ctlModulo
    Implements IChiusura

    ''' <summary>
    ''' Set by any edit and cleared after Load, Apply or Cancel; statoPulsanti enables Apply only
    ''' while this is True.
    ''' </summary>
    Private mModificato As Boolean
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' Settings control for the module type, added to tpProg; stays Nothing for types that only
    ''' have a test control, and Load then removes the first tab page.
    ''' </summary>
    Private ctlMod As UserControl
    ''' <summary>
    ''' Test control added to tpTest; when Nothing, Load removes tpTest.
    ''' </summary>
    Private ctlModTest As UserControl
    ''' <summary>
    ''' Shows the error icons beside text boxes that fail validation or hold an address already in
    ''' use.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)
    Private mModulo As Moduli.Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()
        'Chiamata necessaria per Progettazione Windows Form.
        InitializeComponent()
        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

        mModulo = m
        ' Links the module back to this editor; the Disposed handler clears the link.
        m.Control = Me
        mTws = t
        mLog = l

        '+++++++++++++++++++++++++++++++
        '-------Sezione Test------------
        '+++++++++++++++++++++++++++++++
        Me.chkShowAllVar.Checked = t.Opzioni.ShowAllVar
        ' The help path starts here and gets "/" plus the module type name when a case matches. A
        ' type with no matching case keeps "Guida/Manuali".
        Dim Txt As String = "Guida/Manuali"
        ' The key combines version and type. For example, version 0 with type 1 gives 1 (ctlZDIN),
        ' and version 1 with type 1 gives 255 + 1 = 256 (ctlZDIN_1). The negative cases create
        ' only a test control.
        Select Case m.Versione * 255 + m.Tipo
            Case -102
                ctlModTest = New Moduli.Controlli.ctlTws11_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -101
                ctlModTest = New Moduli.Controlli.ctlMiniRTU_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -100
                ctlModTest = New Moduli.Controlli.ctlS6001_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -103
                ctlModTest = New Moduli.Controlli.ctlZ_PASS2S_2_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -105
                ctlModTest = New Moduli.Controlli.ctlR_PASS_S_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -106
                ctlModTest = New Moduli.Controlli.ctlZ_TWS4_RT_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -107
                ctlModTest = New Moduli.Controlli.ctlZ_PASS2S_RT_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case -104
                ctlModTest = New Moduli.Controlli.ctlTWS4_IO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo

                '+++++++++++++++++++++++++++++++
                '------Sezione ZNET---------
                '+++++++++++++++++++++++++++++++
            Case 1
                ctlMod = New Moduli.Controlli.ctlZDIN(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZDIN_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 2
                ctlMod = New Moduli.Controlli.ctlZDOUT(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZDOUT_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 3
                ctlMod = New Moduli.Controlli.ctlZDAQ(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZDAQ_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 4
                ctlMod = New Moduli.Controlli.ctlZPID(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZPID_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 6
                ctlMod = New Moduli.Controlli.ctlZ4TC(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4TC_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 7
                ctlMod = New Moduli.Controlli.ctlZ4AI(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4AI_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 10
                ctlMod = New Moduli.Controlli.ctlZ10DIN(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ10DIN_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 13
                ctlMod = New Moduli.Controlli.ctlZ10DOUT(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ10DOUT_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 14
                ctlMod = New Moduli.Controlli.ctlZ8AI(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ8AI_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 15
                ctlMod = New Moduli.Controlli.ctlZ3AO(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ3AO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 16
                ctlMod = New Moduli.Controlli.ctlZDIO(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZDIO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 19
                ctlMod = New Moduli.Controlli.ctlZ203(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ203_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 71
                ctlMod = New Moduli.Controlli.ctlZ203_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ203_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 73
                ctlMod = New Moduli.Controlli.ctlZ204(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ204_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 80
                ctlMod = New Moduli.Controlli.ctlZ4DI2AI2DO(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4DI2AI2DO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 22
                ctlMod = New Moduli.Controlli.ctlZ4RTD2(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4RTD2_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 23
                ctlMod = New Moduli.Controlli.ctlZSG(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZSG_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 24
                ctlMod = New Moduli.Controlli.ctlZ8TC(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ8TC_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 79
                ctlMod = New Moduli.Controlli.ctlS203TAD(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlS203TAD_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 37
                ctlMod = New Moduli.Controlli.ctlS401s(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlS401s_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 32
                ctlMod = New Moduli.Controlli.ctlZC24DI(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZC24DI_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 33
                ctlMod = New Moduli.Controlli.ctlZC24DO(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZC24DO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 34
                ctlMod = New Moduli.Controlli.ctlZC16DI8DO(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZC16DI8DO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 66
                ctlMod = New Moduli.Controlli.ctlZDAQPID(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZDAQPID_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 115
                ctlMod = New Moduli.Controlli.ctlZ8NTC(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ8NTC_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 256
                ctlMod = New Moduli.Controlli.ctlZDIN_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZDIN_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 261
                ctlMod = New Moduli.Controlli.ctlZ4TC_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4TC_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 262
                ctlMod = New Moduli.Controlli.ctlZ4AI_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4AI_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 265
                ctlMod = New Moduli.Controlli.ctlZ10DIN_HW2(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ10DIN_HW2_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 269
                ctlMod = New Moduli.Controlli.ctlZ8AI_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ8AI_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 270
                ctlMod = New Moduli.Controlli.ctlZ3AO_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ3AO_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 390
                ctlMod = New Moduli.Controlli.ctlZ4DI2AI2DO_1(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4DI2AI2DO_1_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 126
                ctlMod = New Moduli.Controlli.ctlZ5DI2DO(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ5DI2DO_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 164
                ctlMod = New Moduli.Controlli.ctlZ4RTD2SI(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZ4RTD2SI_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 129
                ctlMod = New Moduli.Controlli.ctlZSG2(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlZSG2_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 116
                ctlMod = New Moduli.Controlli.ctlT201DCHxxxM(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlT201DCHxxxM_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            Case 138
                ctlMod = New Moduli.Controlli.ctlT201DCHxxxMU(t, m, l)
                ctlModTest = New Moduli.Controlli.ctlT201DCHxxxMU_Test(t, m, l)
                Txt &= "/" & m.NomeTipo
            ' This case only changes the help path, so neither a settings control nor a test
            ' control is created.
            Case -2
                Txt &= "/User"
        End Select
        ' F1 and the help button read this value. For example, a matched type named X gives
        ' "Guida/Manuali/X.htm".
        Me.Tag = Txt & ".htm"

        If Not ctlMod Is Nothing Then
            ctlMod.Dock = DockStyle.Fill
            Me.tpProg.Controls.Add(ctlMod)

            ' Edits made inside the settings control mark the editor as modified in the same way
            ' as grid edits; ctlDisposed removes this handler.
            AddHandler ctlMod.TextChanged, AddressOf modifica
        End If

        If Not ctlModTest Is Nothing Then
            ctlModTest.Dock = DockStyle.Fill
            Me.tpTest.Controls.Add(ctlModTest)
        End If

    End Sub

#Region "Properties"
    ''' <summary>
    ''' The module this editor was built for.
    ''' </summary>
    Public ReadOnly Property Modulo As ZNET.Moduli.Modulo
        Get
            Return mModulo
        End Get
    End Property
#End Region

#Region "Functions Private"

    ''' <summary>
    ''' Runs on every disposal, including the ones started by OK and Cancel, so the module never
    ''' keeps a reference to a disposed editor and any running test is cancelled.
    ''' </summary>
    Protected Sub ctlDisposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Config.IsJack = False

        mModulo.Control = Nothing

        checkTestEnd()

#Region "Event Links"
        If Not ctlMod Is Nothing Then
            RemoveHandler ctlMod.TextChanged, AddressOf modifica
        End If
#End Region
    End Sub

    ''' <summary>
    ''' Sets localized captions on the grid columns. The column names used here must match the
    ''' columns in the grid's layout.
    ''' </summary>
    Private Sub setCaptionColumns()
        With dgVarDig
            .Columns("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.DescrizioneUtente
            .Columns("Contenuto").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("Variabile").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Indirizzo").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Indirizzo
            .Columns("Enabled").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
        End With

        With dgVar
            ' For these types the address column shows the register number (see frm_Load), so its
            ' caption becomes "N.".
            If mModulo.Tipo = -100 OrElse mModulo.Tipo = -103 _
                        OrElse mModulo.Tipo = -105 OrElse mModulo.Tipo = -104 _
                        OrElse mModulo.Tipo = -106 OrElse mModulo.Tipo = -107 Then
                .Columns("Indirizzo").Caption = "N."
            Else
                .Columns("Indirizzo").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Indirizzo
            End If

            .Columns("Descrizione Utente").Caption = TestiNs.TestiLoc.IntestazioniTabelle.DescrizioneUtente
            .Columns("DescrizioneFissa").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Enabled").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("TipoIO").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoIO
        End With
    End Sub

    ''' <summary>
    ''' The text box assignments below raise TextChanged and so call modifica; this is why
    ''' mModificato is reset at the end of this handler.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtIndirizzo.Maximum = 250
        setCaptionColumns()

        ' dgVar goes through the bsVar binding source so impostaFiltro can filter it, while
        ' dgVarDig binds straight to the VarBit table.
        dgVar.SetDataBinding(bsVar, String.Empty, True)
        dgVarDig.SetDataBinding(mDsVarBase, "VarBit", True)

        Me.Text = mModulo.ToString
        Me.lblNomeModulo.Text = Me.Text
        txtScanRate.Text = mModulo.ScanRate.ToString
        txtScanRateOnError.Text = mModulo.ScanRateOnError.ToString
        txtIndirizzo.Text = mModulo.Indirizzo.ToString
        txtBloccoMassimo.Text = mModulo.BloccoMax.ToString
        chkInverted.Checked = mModulo.Inverted

        ' When the TWS is not ZNET, scan rate, max block, word inversion and the TipoIO column are
        ' all hidden.
        If Not mTws.IsZNET Then
            txtScanRate.Visible = False
            txtScanRateOnError.Visible = False
            txtBloccoMassimo.Visible = False
            chkInverted.Visible = False
            lblBlocco.Visible = False
            lblFrequenza.Visible = False
            lblFrequenzaUdm.Visible = False
            lblFrequenzaOnError.Visible = False
            lblFrequenzaOnErrorUdm.Visible = False
            lblWordInvertite.Visible = False
            With dgVarDisplayColumnsTipoIO()
                .Visible = False
            End With
        End If

        ' A locked input column gets a grey background and cannot take focus. ctlModulo_Enter
        ' reapplies this each time the control is entered.
        With dgVarDisplayColumnsTipoIO()
            If (mTws.Opzioni.BloccoColonnaInput) Then
                .Style.BackColor = System.Drawing.SystemColors.Control
            End If
            .AllowFocus = Not (mTws.Opzioni.BloccoColonnaInput)
        End With

        ' Module settings are read by the same index i as mModulo.Variables, so both lists must
        ' have the same count and order.
        Dim oImpostazioniModulo = Me.mModulo.ImpostazioniModulo
        Dim i As Integer = 0
        For Each v As Variable In mModulo.Variables
            Dim DescFissa As String
            ' English uses the English fixed description; every other language falls back to the
            ' default one.
            Select Case Config.Language
                Case Config.Languages.English
                    DescFissa = v.DescrizioneFissaEN
                Case Else
                    DescFissa = v.DescrizioneFissa
            End Select
            ' For these types the address cell holds the register number as two digits (7 becomes
            ' "07") instead of the variable's address.
            If mModulo.Tipo = -100 OrElse mModulo.Tipo = -103 _
            OrElse mModulo.Tipo = -105 OrElse mModulo.Tipo = -106 _
            OrElse mModulo.Tipo = -107 OrElse mModulo.Tipo = -104 Then
                mDsVarBase.Var.AddVarRow(v.Enabled, v.NumRegistro.ToString("00"), v.ID,
                                         v.TipoDato.ToString, v.Nome, v.Descrizione, v.TipoIO, DescFissa,
                                         oImpostazioniModulo.Variables(i).Enabled)
            Else
                mDsVarBase.Var.AddVarRow(v.Enabled, v.Indirizzo, v.ID,
                                         v.TipoDato.ToString, v.Nome, v.Descrizione, v.TipoIO, DescFissa,
                                         oImpostazioniModulo.Variables(i).Enabled)
            End If
            ' Rows are added in the same order as mModulo.Variables, and salvataggio depends on
            ' that: row i belongs to variable i.
            i += 1
        Next

        impostaFiltro()

        ' Index 3 is read before any other page is removed here, so it refers to the tab order set
        ' in the designer.
        If mModulo.Bits.Count = 0 Then
            'Elimino la tab vuota
            Me.TC.TabPages.Remove(Me.TC.TabPages(3))
        Else
            For Each b As VariableBit In mModulo.Bits
                mDsVarBase.VarBit.AddVarBitRow(b.ID, b.VariabileID, b.Indirizzo, b.Bit, b.Enabled, b.Nome,
                                               b.Descrizione)
            Next
        End If

        With TC.TabPages
            If mModulo.IsRTU Then
                'Se modulo RTU elimino i parametri
                .Remove(Me.tpParametri)
            End If

            ' tpTest is removed by reference, so the earlier removals do not change which page
            ' goes.
            If ctlModTest Is Nothing Then
                'Se modulo senza funzioni di test
                .Remove(Me.tpTest)
            End If

            ' Removal by position: the page at position 1 is selected first so the selection does
            ' not land on the page being removed, then the first page is dropped.
            If ctlMod Is Nothing Then
                .Item(1).Select()
                .RemoveAt(0)
            End If
        End With

        ' Loading alone must not count as a change; this clears the flag that the TextChanged
        ' events set above.
        mModificato = False
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' Apply needs valid data and a pending change; OK needs only valid data.
    ''' </summary>
    Private Sub statoPulsanti()
        Me.btnOK.Enabled = Me.isOK
        btnApplica.Enabled = (btnOK.Enabled AndAlso mModificato)
    End Sub

    ''' <summary>
    ''' Copies the text boxes and both dataset tables back into the module. It uses Integer.Parse,
    ''' so the text boxes must hold whole numbers.
    ''' </summary>
    Private Sub salvataggio()
        Dim i As Integer
        Dim aggiornaLista As Boolean = False
        ' The address comparison happens before the address is overwritten, to decide whether the
        ' module list must be refreshed.
        If mModulo.Indirizzo <> Integer.Parse(Me.txtIndirizzo.Text) Then aggiornaLista = True
        mModulo.ScanRate = Integer.Parse(txtScanRate.Text)
        mModulo.ScanRateOnError = Integer.Parse(txtScanRateOnError.Text)
        mModulo.Indirizzo = Integer.Parse(Me.txtIndirizzo.Text)

        Dim frmVar As Integer

        For i = 0 To mModulo.Variables.Count - 1
            With mModulo.Variables(i)
                frmVar = i

                With mDsVarBase.Var(frmVar)
                    ' A variable without a name cannot stay enabled. The row and the module are
                    ' both set to disabled.
                    If (String.IsNullOrEmpty(.Nome)) Then
                        .Enabled = False
                    End If
                    mModulo.Variables(i).Enabled = .Enabled
                    mModulo.Variables(i).Nome = .Nome
                    mModulo.Variables(i).Descrizione = .Descrizione
                    mModulo.Variables(i).TipoIO = CType(.TipoIO, TypeIO)
                End With
            End With
        Next

        '-------------------------------
        'Salvo le variabili bit
        '-------------------------------
        Dim frmVarBit As Integer
        For i = 0 To mModulo.Bits.Count - 1
            frmVarBit = i

            ' Bit row i is matched to mModulo.Bits(i) by position, because Load added the bit rows
            ' in that order.
            With mDsVarBase.VarBit(frmVarBit)
                If (String.IsNullOrEmpty(.Nome)) Then .Enabled = False

                mModulo.Bits(i).Enabled = .Enabled
                mModulo.Bits(i).Nome = .Nome
                mModulo.Bits(i).Descrizione = .Descrizione

                ' In Codesys mode, enabling a bit also enables its parent variable; disabling a
                ' bit leaves the parent unchanged.
                If mTws.IsCodesys Then
                    'Le variabili BIT non possono essere inserite/disinserite
                    'Se la variabile di un modulo è inserita è sempre possibile
                    'settare i BIT
                    'Viceversa se la variabile è disinserita non è possibile
                    'settare i bit.
                    If mModulo.Bits(i).Enabled Then
                        mModulo.Bits(i).Variabile.Enabled = True
                    End If
                Else
                    Dim a As Boolean = mModulo.Bits(i).Enabled
                End If
                ' Copies the parent variable's name back into its dataset row, found through the
                ' variable's Index, so the variables grid shows the module's current name.
                mDsVarBase.Var(mModulo.Bits(i).Variabile.Index).Nome = mModulo.Bits(i).Variabile.Nome
            End With
        Next

        ' The refresh requires that the control two levels above this one implements
        ' IAggiornaModuli; otherwise the cast throws.
        If aggiornaLista Then CType(Me.Parent.Parent, IAggiornaModuli).AggiornaModuli()

        mTws.Modificato = True
    End Sub

    ''' <summary>
    ''' True only when both scan rates are valid, the address is free, and the settings control, if
    ''' present, reports valid data. Any exception during these checks gives False.
    ''' </summary>
    Private ReadOnly Property isOK() As Boolean
        Get
            Try
                ' checkIndirizzo also sets or clears the address error icon, so reading this
                ' property updates the UI.
                Dim mOK As Boolean = txtScanRate.IsValid AndAlso txtScanRateOnError.IsValid AndAlso checkIndirizzo(
                    Decimal.ToInt32(txtIndirizzo.Value))
                If Not ctlMod Is Nothing Then mOK = mOK AndAlso CType(ctlMod, IctlModulo).IsOK
                Return mOK
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Aggiorna variabili bit collegate 
    ''' e abilito la barra di applica
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgVar.AfterUpdate, dgVar.AfterColUpdate, dgVarDig.AfterUpdate, txtIndirizzo.TextChanged, txtScanRate.TextChanged, txtScanRateOnError.TextChanged
        ' Only RegExTextBox2 senders get an error icon update. Every sender marks the editor as
        ' modified.
        If TypeOf (sender) Is RegExTextBox2 Then
            Dim mTxt As RegExTextBox2 = CType(sender, RegExTextBox2)
            If mTxt.IsValid Then
                mEP.SetError(mTxt, String.Empty)
            Else
                mEP.SetError(mTxt, mTxt.GetErrorMessage())
            End If
        End If

        mModificato = True
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' Enabling a variable whose name is empty fills in the name the module generates from the row
    ''' ID.
    ''' </summary>
    Private Sub dgVar_AfterColUpdate(ByVal sender As Object, ByVal e As C1.win.C1TrueDBGrid.ColEventArgs) Handles dgVar.AfterColUpdate
        Dim grdColumn As C1.Win.C1TrueDBGrid.C1DataColumn = e.Column.DataColumn
        Dim grdNome As C1.Win.C1TrueDBGrid.C1DataColumn = dgVar.Columns("Nome")

        If grdColumn.DataField = "Enabled" Then
            If CType(grdColumn.CellValue(dgVar.Row), Boolean) Then
                If String.IsNullOrEmpty(CType(grdNome.CellValue(dgVar.Row), String)) Then
                    grdNome.Value = mModulo.GetVariableName(CType(dgVar.Item(dgVar.Row), DataRowView).Item("ID").ToString)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the bits grid: enabling a bit that has no name gives it the module's
    ''' generated name.
    ''' </summary>
    Private Sub dgVarDig_AfterColUpdate(ByVal sender As Object, ByVal e As ColEventArgs) Handles dgVarDig.AfterColUpdate
        With dgVarDig
            Dim grdColumn As C1DataColumn = e.Column.DataColumn
            Dim grdNome As C1DataColumn = .Columns("Nome")

            If grdColumn.DataField = "Enabled" Then
                If CType(grdColumn.CellValue(.Row), Boolean) Then
                    If String.IsNullOrEmpty(CType(grdNome.CellValue(.Row), String)) Then
                        grdNome.Value = mModulo.GetVariableName(CType(.Item(.Row), DataRowView).Item("ID").ToString)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gestisce il cambiamento di valore delle celle 
    ''' delle griglie
    ''' </summary>
    ''' <param name="sender">.</param>
    ''' <param name="e">.</param>
    ''' <remarks>Per la colonna Nome, se il valore non è 
    ''' un nome valido ripristino il valore precedente</remarks>
    Private Sub grd_BeforeColUpdate(ByVal sender As Object, ByVal e As BeforeColUpdateEventArgs) Handles dgVar.BeforeColUpdate, dgVarDig.BeforeColUpdate
        ' A blank or invalid name is replaced by the cell's previous value, so the edit is
        ' silently undone rather than rejected.
        If e.Column.DataColumn.DataField = "Nome" Then
            Dim value As String = e.Column.DataColumn.Text
            If (value.IsEmptyOrWhiteSpace OrElse Not Variabili.Variable.IsValidName(value)) Then
                e.Column.DataColumn.Text = e.OldValue.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws away pending edits: the test is cancelled and the flag cleared before disposal, so
    ''' nothing is saved.
    ''' </summary>
    Protected Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.checkTestEnd()
        mModificato = False
        Me.btnApplica.Enabled = mModificato
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' PerformClick raises Click only while btnApplica is enabled, that is, when there are valid
    ''' pending changes. Otherwise OK just closes the editor.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        Me.checkTestEnd()
        ' Nothing is written unless something changed. salvataggio runs before CtlToModulo, so
        ' values from the settings control are applied last.
        If mModificato Then
            salvataggio()
            If Not ctlMod Is Nothing Then CType(ctlMod, IctlModulo).CtlToModulo(mModulo)
            Me.lblNomeModulo.Text = mModulo.ToString
            mTws.Modificato = True
            Me.mModificato = False
            Me.statoPulsanti()
        End If
    End Sub

    ''' <summary>
    ''' Keeping the module's current address is always accepted. For example, a module at 5 accepts
    ''' 5 without a lookup, while 7 is rejected if the TWS already has a module at 7.
    ''' </summary>
    Private Function checkIndirizzo(ByVal indirizzo As Integer) As Boolean
        Dim mOk As Boolean = True
        ' Guards calls made before the constructor sets mModulo, such as validation during
        ' InitializeComponent.
        If mModulo Is Nothing Then
            Return True
        End If

        If indirizzo <> mModulo.Indirizzo Then
            mOk = Not mTws.IsIndirizzoPresente(indirizzo)
        End If
        If mOk Then
            mEP.SetError(txtIndirizzo, "")
        Else
            mEP.SetError(txtIndirizzo, TestiNs.TestiLoc.frmModuli.AddressAlreadyPresent)
        End If

        Return mOk
    End Function

#End Region

    '+++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++-------SEZIONE TEST-----------------------++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++
#Region "Test"
    ''' <summary>
    ''' The return covers CheckedChanged events raised before the constructor assigns mTws. The
    ''' choice is stored in the shared options, so other editors use it too.
    ''' </summary>
    Private Sub chkShowAllVar_CheckedChanged(sender As Object, e As EventArgs) Handles _
        chkShowAllVar.CheckedChanged
        If mTws Is Nothing Then Return
        mTws.Opzioni.ShowAllVar = chkShowAllVar.Checked
        impostaFiltro()
    End Sub

    ''' <summary>
    ''' Without "show all", only rows that are enabled or marked as default stay visible. The filter
    ''' changes only the view; mDsVarBase.Var still holds every row, so salvataggio's index matching
    ''' is unaffected.
    ''' </summary>
    Private Sub impostaFiltro()
        If Not mTws Is Nothing AndAlso Not mDsVarBase Is Nothing Then
            dgVar.AllowFilter = False
            If mTws.Opzioni.ShowAllVar Then
                bsVar.Filter = String.Empty
            Else
                bsVar.Filter = "Enabled = True OR IsDefault = True"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The show-all checkbox applies only to the variables tab, and regenerating names applies to
    ''' the variables and bits tabs.
    ''' </summary>
    Private Sub TC_SelectedPageChanged(sender As Object, e As EventArgs) Handles TC.Selected
        If Not TC.TabPages.Count > 0 Then Return
        chkShowAllVar.Visible = (TC.SelectedTab Is tpVARS)
        btnRigeneraNomi.Visible = ((TC.SelectedTab Is tpVARS) OrElse (TC.SelectedTab Is tpBits))
        ' Any tab other than the test tab cancels a running test.
        If ((TC.SelectedTab) Is Me.tpTest) = True Then
        Else
            'Annullo il test nel caso fosse stato avviato
            checkTestEnd()
        End If
    End Sub
    ''' <summary>
    ''' The test control must implement IctlModuloTest. Cancelling is called repeatedly, on tab
    ''' change, Apply, Cancel and disposal.
    ''' </summary>
    Private Sub checkTestEnd()
        If Not ctlModTest Is Nothing Then
            CType(ctlModTest, IctlModuloTest).CancelTest()
        End If
    End Sub

#End Region

#Region "Implemented Members"
    ''' <summary>
    ''' Same check as the OK button, for the host that closes the editor.
    ''' </summary>
    Public ReadOnly Property DatiOK As Boolean Implements IChiusura.DatiOK
        Get
            Return isOK
        End Get
    End Property

    ''' <summary>
    ''' Setting this does not refresh the button states; statoPulsanti is not called.
    ''' </summary>
    Public Property Modificato As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set
            mModificato = Value
        End Set
    End Property

    ''' <summary>
    ''' Calls the Apply handler directly, without checking whether btnApplica is enabled; it still
    ''' saves only when mModificato is True.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reloads only the settings control from the module. The grids keep the rows that Load
    ''' created.
    ''' </summary>
    Public Sub Reload()
        If Not ctlMod Is Nothing Then CType(ctlMod, IctlModulo).ModuloToCtl(mModulo)
        Me.TC.TabPages(0).Select()
    End Sub
#End Region

    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Me.loadHelp()
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Me.loadHelp()
    End Sub
    ''' <summary>
    ''' Tag holds the help path built in the constructor.
    ''' </summary>
    Private Sub loadHelp()
        If Me.Tag IsNot Nothing Then
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The input column lock is read from the shared options on every entry, so a change made
    ''' elsewhere takes effect here. Unlike Load, this also restores the normal colour and focus
    ''' when the lock is off.
    ''' </summary>
    Private Sub ctlModulo_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        With dgVarDisplayColumnsTipoIO()
            If (mTws.Opzioni.BloccoColonnaInput) Then
                .Style.BackColor = System.Drawing.SystemColors.Control
                .AllowFocus = False
            Else
                .Style.BackColor = System.Drawing.SystemColors.Window
                .AllowFocus = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs alongside grd_BeforeColUpdate for dgVar and cancels any edit of the Input column while
    ''' the lock option is on.
    ''' </summary>
    Private Sub dgVar_BeforeColUpdate(sender As Object, e As BeforeColUpdateEventArgs) Handles dgVar.BeforeColUpdate
        If mTws.Opzioni.BloccoColonnaInput Then
            If e.Column.Name = "Input" Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts on the variables grid when that tab is selected, and otherwise on the bits grid, since
    ''' the button is shown only on those two tabs. Only enabled rows whose name differs from the
    ''' module's base name get a new name. Disabled rows are skipped, so the rows hidden by the
    ''' filter are never the ones that change.
    ''' </summary>
    Private Sub btnRigeneraNomi_Click(sender As Object, e As EventArgs) Handles btnRigeneraNomi.Click
        If (TC.SelectedTab Is Me.tpVARS) Then
            Dim i As Integer
            For i = 0 To Me.dgVar.RowCount - 1
                With CType(dgVar.Item(i), DataRowView)
                    If CType(.Item("Enabled"), Boolean) Then
                        If mModulo.GetVariableBaseName(.Item("ID").ToString) <> .Item("Nome").ToString Then
                            Dim sName As String = mModulo.GetVariableName(.Item("ID").ToString)
                            .Item("Nome") = sName
                        End If
                    End If
                End With
            Next
            ' Rebinding makes the grid show the values written straight into the underlying rows.
            dgVar.Rebind(True)
        Else
            Dim i As Integer
            For i = 0 To Me.dgVarDig.RowCount - 1
                With CType(dgVarDig.Item(i), DataRowView)
                    If CType(.Item("Enabled"), Boolean) Then
                        If mModulo.GetVariableBaseName(.Item("ID").ToString) <> .Item("Nome").ToString Then
                            Dim sName As String = mModulo.GetVariableName(.Item("ID").ToString)
                            .Item("Nome") = sName
                        End If
                    End If
                End With
            Next
            dgVarDig.Rebind(True)
        End If
        ' The new names are only in the dataset; they reach the module when Apply runs
        ' salvataggio.
        mModificato = True
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' Returns the TipoIO column of the first split, the one that the lock option and non-ZNET TWSs
    ''' change.
    ''' </summary>
    Private Function dgVarDisplayColumnsTipoIO() As C1DisplayColumn
        Return dgVar.Splits(0).DisplayColumns("TipoIO")
    End Function

End Class
End Namespace
