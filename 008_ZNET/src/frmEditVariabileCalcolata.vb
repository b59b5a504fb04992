' Edits a computed variable in a dialog. The constructor stores the variable, the TWS lookup and
' the computed-variable table. Load fills the calculation-type combo with the TipoCalcolo enum
' names and copies the variable into the controls. Every text or combo change revalidates the form
' and refreshes the OK and Apply buttons. Apply writes the controls back into the same variable
' object, and OK runs Apply before closing with DialogResult.OK. The combo index is used directly
' as the enum value, so the combo's order must match the enum's declaration order.
Imports Landador.Extensions
Imports ZNET.TestiNs.TestiLoc.Allarme


Public Class frmEditVariabileCalcolata

    Private mVariabileCalcolata As Variabili.Variable
    Private mTWS As TWS

    Private mEP As New ErrorProvider(Me)
    Private mModificato As Boolean

    ''' <summary>
    ''' Enum member names in declaration order, also used as name suffixes that get swapped when the
    ''' calculation type changes.
    ''' </summary>
    Private mTipiCalcolo() As String
    Private mVarTable As DS.DsVariabili.VarCalcolataDataTable


    Public Sub New(ByVal variabileCalcolata As Variabili.Variable, ByVal tws As TWS, ByVal varTable As DS.DsVariabili.VarCalcolataDataTable)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mVariabileCalcolata = variabileCalcolata
        mTWS = tws

        mVarTable = varTable
    End Sub


#Region "Form"

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET

        'riempio lista tipi calcolo
        mTipiCalcolo = [Enum].GetNames(GetType(Variabili.TipoCalcolo))
        cmbTipoCalcolo.Items.AddRange(mTipiCalcolo)
        ' Setting index 0 raises SelectedIndexChanged, so eventiValidazione and modifica already
        ' run during Load and mModificato is True before any user edit.
        cmbTipoCalcolo.SelectedIndex = 0


        toForm()
    End Sub

#End Region


    Private Sub toForm()
        With mVariabileCalcolata
            txtNome.Text = .Nome
            txtDescrizione.Text = .Descrizione
            txtNomeVar.Text = .NomeVar
            ' Calcolo is taken as a zero-based position in the enum-name list.
            cmbTipoCalcolo.SelectedIndex = .Calcolo
        End With
    End Sub

    Private Sub fromForm()
        With mVariabileCalcolata
            ' Saving always enables the variable and forces the REAL data type, whatever they were
            ' before.
            .Enabled = True
            .Nome = txtNome.Text
            .Descrizione = txtDescrizione.Text
            .NomeVar = txtNomeVar.Text
            .Calcolo = cmbTipoCalcolo.SelectedIndex
            .TipoDato = ZNET.Variabili.TipiDatoVar.REAL

        End With
    End Sub

    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, _
     txtDescrizione.TextChanged, _
     txtNomeVar.TextChanged, cmbTipoCalcolo.SelectedIndexChanged


        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim t As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If t.IsValid Then
                mEP.SetError(t, String.Empty)
            Else
                mEP.SetError(t, t.GetErrorMessage())
            End If
        End If

        'Se cambio il tipo di calcolo cambio automaticamente anche il nome della variabile
        If sender Is cmbTipoCalcolo Then
            ' If the name ends with any calculation-type name, that suffix is replaced by the
            ' newly selected one. For example, with types A and B, choosing B turns "Level_A" into
            ' "Level_B". The first match in enum order wins, and names without a type suffix stay
            ' as they are.
            If Not String.IsNullOrEmpty(txtNome.Text) Then
                ' The Integer index is converted implicitly to the enum, which relies on enum
                ' values matching combo positions.
                Dim selectedValue As ZNET.Variabili.TipoCalcolo = cmbTipoCalcolo.SelectedIndex
                Dim s As String = txtNome.Text
                For i As Integer = 0 To mTipiCalcolo.Length - 1 Step 1
                    If s.EndsWith(mTipiCalcolo(i)) Then
                        s = s.Substring(0, s.Length - mTipiCalcolo(i).Length) & selectedValue.ToString()
                        txtNome.Text = s
                        Exit For
                    End If
                Next
            End If
        End If


        modifica()

    End Sub

    Private Sub modifica()
        mModificato = True
        btnOK.Enabled = isOK()
        ' mModificato was just set to True, so Apply ends up enabled exactly when OK is.
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    ''' <summary>
    ''' The source name must resolve through TWS to a word or bit variable whose IsOK is true. The
    ''' check passes whenever txtNome is empty.
    ''' </summary>
    Private Function isNomeVarOK() As Boolean
        If txtNome.Text.Length > 0 Then
            Dim var As ZNET.Variabili.Variable = mTWS.GetVariabileFromName(txtNomeVar.Text)
            Dim varBit As ZNET.Variabili.VariableBit = mTWS.GetVariabileBitFromName(txtNomeVar.Text)
            If var IsNot Nothing AndAlso var.IsOK Then
                Return True
            ElseIf varBit IsNot Nothing AndAlso varBit.IsOK Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

#Region "Nome var calcolata"
    ''' <summary>
    ''' The name must not collide with any TWS variable or bit variable, or with a row in the
    ''' computed table. A matching row is accepted only when it carries the variable's current name,
    ''' so re-saving without renaming passes.
    ''' </summary>
    Private Function isNomeOK() As Boolean
        Dim v As ZNET.Variabili.Variable
        Dim vBit As ZNET.Variabili.VariableBit
        Dim nome As String = txtNome.Text

        v = mTWS.GetVariabileFromName(nome)
        vBit = mTWS.GetVariabileBitFromName(nome)
        If v IsNot Nothing Then Return False
        If vBit IsNot Nothing Then Return False


        Dim varRow As ZNET.DS.DsVariabili.VarCalcolataRow = mVarTable.FindByNome(nome)
        If varRow IsNot Nothing AndAlso nome <> mVariabileCalcolata.Nome Then Return False

        Return True
    End Function
#End Region

    ''' <summary>
    ''' Checks run in order: regex validity, then name uniqueness, then the source variable. Only
    ''' the first failing check sets an error message.
    ''' </summary>
    Private Function isOK() As Boolean
        If Not txtNome.IsValid OrElse Not txtDescrizione.IsValid OrElse Not txtNomeVar.IsValid Then Return False
        If Not isNomeOK() Then
            mEP.SetError(txtNome, NomeVariabileErrato.FormatWith(txtNome.Text))
            Return False
        End If

        If Not isNomeVarOK() Then
            mEP.SetError(txtNomeVar, NomeVariabileErrato.FormatWith(txtNomeVar.Text))
            Return False
        End If

        Return True
    End Function

#Region "var"
    Private Sub btnSceltaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click

        Dim f As New ZNET.Finestre.frmSceltaVar(mTWS, True, True, False)
        If f.ShowDialog() = DialogResult.OK Then
            'metto in automatico il nome della livrca-cap-var selezionata
            If String.IsNullOrEmpty(txtNome.Text) Then
                Dim selectedValue As ZNET.Variabili.TipoCalcolo = cmbTipoCalcolo.SelectedIndex

                txtNome.Text = f.VariabileSelezionata + "_" + selectedValue.ToString
            End If
            txtNomeVar.Text = f.VariabileSelezionata
        End If

    End Sub
#End Region

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick raises Click only while btnApplica is enabled. If Apply was already pressed
        ' with no edits since, the variable is already up to date.
        btnApplica.PerformClick()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromForm()

        ' Cleared after saving; the next edit sets it again through modifica.
        mModificato = False
        btnApplica.Enabled = False
    End Sub

End Class
