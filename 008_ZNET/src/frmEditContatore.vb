''' <summary>
''' Edits one counter row of the variables dataset in a dialog: Init copies the row's fields into
''' text boxes, every edit re-runs validation, and Save writes back to the row only when OK is
''' pressed. The check box picks the source: ContatoreFisico or IngressoFisico. Only the chosen one
''' must be filled, and Save keeps only that one. Each text or check change recomputes OK() to
''' enable the OK button. The pick buttons open a variable-selection dialog bound to the same TWS
''' given to the constructor.
''' </summary>
Public Class frmEditContatore

#Region " Codice generato da Progettazione Windows Form "

    Public Sub New(ByVal row As DS.DsVariabili.ContatoriRow, ByVal plc As TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Init reads mRow and the pick dialogs receive mTWS. Both must be set here, before
        ' Form_Load runs Init.
        mRow = row
        mTWS = plc
    End Sub

    Private mTWS As TWS
    Private mRow As DS.DsVariabili.ContatoriRow

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Init()
    End Sub

#End Region

    ''' <summary>
    ''' One provider marks each invalid text box with that box's own message. Passing an empty
    ''' string clears the mark.
    ''' </summary>
    Private EP As New ErrorProvider(Me)

    Private Sub Init()
        With mRow
            txtContatoreRitentivo.Text = .ContatoreRitentivo

            txtContatoreModulo.Text = .ContatoreFisico
            txtIngressoDigitale.Text = .IngressoFisico

            ' When the stored value differs from the box's current state, this raises
            ' CheckedChanged, so the enabled fields follow the row.
            chkModuloEsterno.Checked = .IsContatoreFisico

            txtReset.Text = .Reset
        End With
        ' Recomputed after every field is loaded, so the button reflects the complete initial
        ' state.
        btnOK.Enabled = OK()
    End Sub

    ''' <summary>
    ''' Save does no validation itself; btnOK_Click reaches it only while OK() has enabled the
    ''' button. The source not selected is blanked, so the row never keeps both: with the box
    ''' checked, ContatoreFisico gets the module text and IngressoFisico becomes "".
    ''' </summary>
    Public Sub Save()
        With mRow
            .ContatoreRitentivo = txtContatoreRitentivo.Text

            .Reset = txtReset.Text
            .IsContatoreFisico = chkModuloEsterno.Checked
            If chkModuloEsterno.Checked Then
                .ContatoreFisico = txtContatoreModulo.Text
                .IngressoFisico = ""
            Else
                .ContatoreFisico = ""
                .IngressoFisico = txtIngressoDigitale.Text
            End If
        End With
    End Sub

    ''' <summary>
    ''' OK() reads Checked directly, not the Enabled states, so it does not matter which
    ''' CheckedChanged handler runs first.
    ''' </summary>
    Private Sub Modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     chkModuloEsterno.CheckedChanged
        btnOK.Enabled = OK()
    End Sub

    Private Sub ValidazioneNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     txtContatoreModulo.TextChanged, txtIngressoDigitale.TextChanged, _
     txtContatoreRitentivo.TextChanged, txtReset.TextChanged

        ' The sender is cast to RegExTextBox2, so only that control type may be wired to this
        ' handler.
        With CType(sender, Landador.Controlli.RegExTextBox2)
            If .IsValid Then
                EP.SetError(CType(sender, Landador.Controlli.RegExTextBox2), "")
            Else
                EP.SetError(CType(sender, Landador.Controlli.RegExTextBox2), .GetErrorMessage)
            End If
        End With

        btnOK.Enabled = OK()
    End Sub

    ''' <summary>
    ''' Reset must be valid but may be empty. Example: the retentive counter is valid and filled and
    ''' the box is checked. The result then depends only on txtContatoreModulo being valid and
    ''' non-empty, and txtIngressoDigitale is ignored even if invalid.
    ''' </summary>
    Private Function OK() As Boolean
        OK = txtContatoreRitentivo.IsValid AndAlso txtContatoreRitentivo.Text.Length > 0 _
         AndAlso txtReset.IsValid
        If chkModuloEsterno.Checked Then
            OK = OK AndAlso txtContatoreModulo.IsValid AndAlso txtContatoreModulo.Text.Length > 0
        Else
            OK = OK AndAlso txtIngressoDigitale.IsValid AndAlso txtIngressoDigitale.Text.Length > 0
        End If
    End Function

    Private Sub btnSceltaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     btnContatoreRitentivo.Click, btnIngressoDigitale.Click, btnReset.Click, _
     btnContatoreModulo.Click
        ' Dispatch is by control Name, so renaming a button silently drops its case. The counter
        ' fields pass (True, False, True); the input and reset fields pass (False, True, True).
        Select Case CType(sender, Button).Name
            Case "btnContatoreRitentivo"
                Dim dlg As New Finestre.frmSceltaVar(mTWS, True, False, True)
                If dlg.ShowDialog = DialogResult.OK Then
                    txtContatoreRitentivo.Text = dlg.VariabileSelezionata
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here after VariabileSelezionata is read.
                dlg.Dispose()
            Case "btnContatoreModulo"
                Dim dlg As New Finestre.frmSceltaVar(mTWS, True, False, True)
                If dlg.ShowDialog = DialogResult.OK Then
                    txtContatoreModulo.Text = dlg.VariabileSelezionata
                End If
                dlg.Dispose()
            Case "btnIngressoDigitale"
                Dim dlg As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If dlg.ShowDialog = DialogResult.OK Then
                    txtIngressoDigitale.Text = dlg.VariabileSelezionata
                End If
                dlg.Dispose()
            Case "btnReset"
                Dim dlg As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If dlg.ShowDialog = DialogResult.OK Then
                    txtReset.Text = dlg.VariabileSelezionata
                End If
                dlg.Dispose()
        End Select
    End Sub

    Private Sub chkModuloEsterno_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     chkModuloEsterno.CheckedChanged
        txtContatoreModulo.Enabled = chkModuloEsterno.Checked
        btnContatoreModulo.Enabled = chkModuloEsterno.Checked
        txtIngressoDigitale.Enabled = Not chkModuloEsterno.Checked
        btnIngressoDigitale.Enabled = Not chkModuloEsterno.Checked
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closing without setting DialogResult leaves the row untouched, and the caller's
        ' ShowDialog returns Cancel.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Save()
        ' Set after Save, so the caller sees OK only once the row holds the edits.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
