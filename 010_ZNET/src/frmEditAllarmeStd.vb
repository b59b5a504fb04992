' Dialog that edits an AllarmeDigitale in place. On load it fills the bit list with 0–15 and
' copies the alarm's fields into the controls; OK writes them back through Save and closes with
' DialogResult OK, while Annulla just closes. AllarmeStd must be set before the form loads,
' because Init reads from it. Edits re-check whether OK can be enabled, and changes to the
' variable name decide whether the bit list and the Enabled box are usable.
Imports Landador.Controlli
Imports ZNET.Variabili

Public Class frmEditAllarmeStd

    Inherits System.Windows.Forms.Form


#Region " Variabili Private "

    Private mAllarmeStd As AllarmeDigitale
    Private EP As New ErrorProvider(Me)

#End Region

#Region " Properties "

    Public Property AllarmeStd() As AllarmeDigitale
        Get
            Return mAllarmeStd
        End Get
        Set(ByVal Value As AllarmeDigitale)
            mAllarmeStd = Value
        End Set
    End Property

#End Region


#Region " Metodi "

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        For i As Integer = 0 To 15 'cmbBit
            Me.cmbBit.Items.Add(i)
        Next
        ' A default selection is set here; Init then replaces it with the alarm's Bit, which must
        ' lie in 0–15 or setting SelectedIndex throws.
        Me.cmbBit.SelectedIndex = 0

        Call Init()
    End Sub


    Public Sub Init()
        With Me.mAllarmeStd
            Me.txtNome.Text = .Nome
            Me.txtDescrizione.Text = .Descrizione
            Me.txtNomeVar.Text = .NomeVar
            Me.cmbBit.SelectedIndex = .Bit
            Me.chkEnabled.Checked = .Enabled
            Me.chkNegato.Checked = .Negato
        End With
    End Sub

    Public Sub Save()
        With Me.mAllarmeStd
            .Enabled = Me.chkEnabled.Checked
            .Nome = Me.txtNome.Text
            .Descrizione = Me.txtDescrizione.Text
            .NomeVar = Me.txtNomeVar.Text
            ' The index equals the bit number because the items were added as 0 to 15 in order.
            .Bit = Me.cmbBit.SelectedIndex
            .Negato = Me.chkNegato.Checked
        End With
    End Sub

    Private Sub Modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBit.SelectedIndexChanged, chkEnabled.CheckedChanged, chkNegato.CheckedChanged
        Me.btnOK.Enabled = OK()
    End Sub


    ''' <summary>
    ''' txtNome is also handled by ControlloNome, so typing a name runs both checks.
    ''' </summary>
    Private Sub ValidazioneNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtDescrizione.TextChanged
        ' Controlla la validità (utilizzo dell'ErrorProvider)
        Dim txBox As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
        If txBox.IsValid Then
            EP.SetError(txBox, String.Empty)
        Else
            EP.SetError(txBox, txBox.GetErrorMessage)
        End If
        Me.btnOK.Enabled = OK()
    End Sub

    Private Sub ControlloNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeVar.TextChanged, txtNome.TextChanged

        Dim variabile As Variable = ZNET.modMain.PlcTWS.GetVariabileFromName(Me.txtNomeVar.Text)
        Dim variabileBit As VariableBit = ZNET.modMain.PlcTWS.GetVariabileBitFromName(Me.txtNomeVar.Text)

        ' Only an IsIsaGraf variable of type INT, STRING, BOOL or REAL lets the alarm be enabled.
        ' A BOOL has a single bit, so the bit is forced to 0 and locked.
        If Not (variabile Is Nothing) AndAlso _
            variabile.IsIsaGraf AndAlso _
            (variabile.TipoDato = TipiDatoVar.INT OrElse _
             variabile.TipoDato = TipiDatoVar.STRING OrElse _
             variabile.TipoDato = TipiDatoVar.BOOL OrElse _
             variabile.TipoDato = TipiDatoVar.REAL _
             ) _
        Then
            Me.chkEnabled.Enabled = True
            If variabile.TipoDato = TipiDatoVar.BOOL Then
                Me.cmbBit.SelectedIndex = 0
                Me.cmbBit.Enabled = False
            Else
                Me.cmbBit.Enabled = True
            End If
        ElseIf Not (variabileBit Is Nothing) AndAlso variabileBit.IsDLO Then
            Me.chkEnabled.Enabled = True
            Me.cmbBit.SelectedIndex = 0
            Me.cmbBit.Enabled = False
        Else
            Me.chkEnabled.Enabled = False
            Me.chkEnabled.Checked = False
            Me.cmbBit.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only name and description validity gate OK; the variable name is not checked here.
    ''' </summary>
    Private Function OK() As Boolean
        Return (Me.txtNome.IsValid AndAlso Me.txtDescrizione.IsValid)
    End Function

#End Region

#Region " Buttons "

    Private Sub btnSceltaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click
        Dim mDialog As New Finestre.frmSceltaVar(ZNET.modMain.PlcTWS, True, True, True)
        If mDialog.ShowDialog = DialogResult.OK Then
            Me.txtNomeVar.Text = mDialog.VariabileSelezionata
            Me.chkEnabled.Checked = True
            ' Setting the text already ran ControlloNome, but before Checked was forced to True.
            ' Running it again clears Checked if the chosen variable is not usable.
            ControlloNome(Nothing, Nothing)
            If Me.txtNome.Text = "" Then Me.txtNome.Text = Me.txtNomeVar.Text
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Save writes into the object held by AllarmeStd, so the caller sees the changes through
        ' that same reference.
        Call Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

End Class
