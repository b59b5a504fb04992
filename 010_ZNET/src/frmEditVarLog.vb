' Dialog that edits a VarLog in place. The constructor keeps the object, Load copies its fields
' into the controls, and only the OK button writes them back through Save before returning
' DialogResult.OK, while Annulla closes without changing it. Edits to the name, description and
' unit boxes refresh the error markers and the OK button's state.
Imports ZNET.Variabili

Public Class frmEditVarLog

    Dim mVarLog As VarLog
    Dim EP As New ErrorProvider(Me)

    Sub New(ByVal vl As VarLog)
        InitializeComponent()
        mVarLog = vl
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET
        Init()
    End Sub

    Sub Init()
        With (Me.mVarLog)
            txtNome.Text = .Nome
            txtDescrizione.Text = .Descrizione
            txtUdM.Text = .UdM
            txtNomeVar.Text = .NomeVar
            chkEnabled.Checked = .Enabled
        End With
    End Sub

    Sub Save()
        With (Me.mVarLog)
            .Enabled = chkEnabled.Checked
            .Nome = txtNome.Text
            .Descrizione = txtDescrizione.Text
            .UdM = txtUdM.Text
            .NomeVar = txtNomeVar.Text
        End With
    End Sub

    Private Sub validazione(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, _
    txtUdM.TextChanged, txtDescrizione.TextChanged

        Dim o As Landador.Controlli.RegExTextBox2 = sender
        If o.IsValid Then
            EP.SetError(o, "")
        Else
            EP.SetError(o, o.GetErrorMessage)
        End If
        ' OK is re-checked over all three boxes, so fixing one box does not enable OK while
        ' another is still invalid.
        btnOK.Enabled = OK()

    End Sub

    Private Sub controlloNome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, _
    txtNomeVar.TextChanged
        ' Logging can be enabled only for an IsIsaGraf variable of type BOOL, UINT, INT or REAL,
        ' which also supplies the unit. For example, a matching REAL variable copies its UdM into
        ' txtUdM.
        Dim v As Variable = PlcTWS.GetVariabileFromName(txtNomeVar.Text)
        If Not v Is Nothing AndAlso v.IsIsaGraf AndAlso (v.TipoDato = ZNET.Variabili.TipiDatoVar.BOOL OrElse _
        v.TipoDato = ZNET.Variabili.TipiDatoVar.UINT OrElse v.TipoDato = ZNET.Variabili.TipiDatoVar.INT OrElse _
        v.TipoDato = ZNET.Variabili.TipiDatoVar.REAL) Then
            chkEnabled.Enabled = True
            txtUdM.Text = v.UdM
            Exit Sub
        End If
        ' With no match or another type, logging is forced off and the unit cleared. Setting
        ' txtUdM.Text also re-runs validazione.
        chkEnabled.Enabled = False
        chkEnabled.Checked = False
        txtUdM.Text = ""

    End Sub

    Private Function OK() As Boolean
        Return (txtNome.IsValid AndAlso txtDescrizione.IsValid AndAlso txtUdM.IsValid)
    End Function

    Private Sub btnSceltaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click
        Dim sel As New Finestre.frmSceltaVar(PlcTWS, True, False, True)
        If sel.ShowDialog = DialogResult.OK Then
            ' Checked is set before NomeVar on purpose: assigning txtNomeVar.Text fires
            ' controlloNome, which unchecks it again if the chosen variable does not qualify.
            chkEnabled.Checked = True
            txtNomeVar.Text = sel.VariabileSelezionata
            If txtNome.Text = "" Then txtNome.Text = txtNomeVar.Text
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
