' Edits the four log-variable groups that PlcTWS exposes through GruppoVarLog(0) to
' GruppoVarLog(3). On load, each group's periodic, trigger, sample-count, sample-period and CSV
' settings are copied into controls found by name inside GroupBox1 to GroupBox4 on tpTrend. Apply,
' OK and Salva copy them back. Each edit sets lModificato, refreshes the duration labels and
' enables Apply and OK only while all eight numeric boxes validate. The form exposes its valid and
' modified state through IChiusura.
Imports Landador.Controlli
Imports Landador.Utils

Public Class frmVariabiliLog
    Inherits System.Windows.Forms.Form
    Implements IChiusura

    ''' <summary>
    ''' Dirty flag behind the Modificato property, cleared after loading, applying or cancelling.
    ''' </summary>
    Dim lModificato As Boolean
    ''' <summary>
    ''' EP is an ErrorProvider that shows each textbox's validation message next to it.
    ''' </summary>
    Dim EP As New ErrorProvider(Me)

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        Dim i As Integer
        Dim Grp As VarLogGroup
        Dim cBase As Control
        ' Index i addresses group i, while the control names use i + 1, so group 0 maps to
        ' GroupBox1, chkGruppo1 and so on.
        For i = 0 To 3
            Grp = PlcTWS.GruppoVarLog(i)
            cBase = ControlUtils.ControlFromName(tpTrend, "GroupBox" & (i + 1))
            Grp.Periodic = CType(ControlUtils.ControlFromName(cBase, "chkGruppo" & (i + 1)), CheckBox).Checked
            Grp.Trigger = CType(ControlUtils.ControlFromName(cBase, "chkTrigger" & (i + 1)), CheckBox).Checked
            ' Integer.Parse needs the text to already hold an integer; the buttons that reach this
            ' point are enabled only when OK() is true.
            Grp.NumCampioni = Integer.Parse(CType(ControlUtils.ControlFromName(cBase, "txtNumCampioni" & (i + 1)), RegExTextBox2).Text)
            Grp.PeriodoCamp = Integer.Parse(CType(ControlUtils.ControlFromName(cBase, "txtPeriodoCamp" & (i + 1)), RegExTextBox2).Text)
            Grp.CSV = CType(ControlUtils.ControlFromName(cBase, "chkCSV" & (i + 1)), CheckBox).Checked
            Grp = Nothing
        Next
        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK reuses the Apply handler with no sender, so saving and the dirty-flag reset happen
        ' before the form closes.
        btnApplica_Click(Nothing, Nothing)
        Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Grp As VarLogGroup
        Dim i As Integer
        Dim cBase As Control

        ' PlcTWS.ControllaVariabiliLog is called before the groups are read, so the values read
        ' below come after it has run.
        PlcTWS.ControllaVariabiliLog()

        ' Writing to these controls raises their TextChanged and CheckedChanged handlers, which
        ' mark the form modified; the flag and Apply button are reset at the end of the method for
        ' that reason.
        For i = 0 To 3
            Grp = PlcTWS.GruppoVarLog(i)
            cBase = ControlUtils.ControlFromName(tpTrend, "GroupBox" & (i + 1))
            CType(ControlUtils.ControlFromName(cBase, "chkGruppo" & (i + 1)), CheckBox).Checked = Grp.Periodic
            CType(ControlUtils.ControlFromName(cBase, "chkTrigger" & (i + 1)), CheckBox).Checked = Grp.Trigger
            CType(ControlUtils.ControlFromName(cBase, "txtNumCampioni" & (i + 1)), RegExTextBox2).Text = Grp.NumCampioni.ToString
            CType(ControlUtils.ControlFromName(cBase, "txtPeriodoCamp" & (i + 1)), RegExTextBox2).Text = Grp.PeriodoCamp.ToString
            CType(ControlUtils.ControlFromName(cBase, "chkCSV" & (i + 1)), CheckBox).Checked = Grp.CSV
            Grp = Nothing
        Next

        ctlGruppo1.Init(PlcTWS.GruppoVarLog(0))
        ctlGruppo2.Init(PlcTWS.GruppoVarLog(1))
        ctlGruppo3.Init(PlcTWS.GruppoVarLog(2))
        ctlGruppo4.Init(PlcTWS.GruppoVarLog(3))

        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub ValidazioneNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                                txtNumCampioni1.TextChanged, txtPeriodoCamp1.TextChanged, _
                                                txtNumCampioni2.TextChanged, txtPeriodoCamp2.TextChanged, _
                                                txtNumCampioni3.TextChanged, txtPeriodoCamp3.TextChanged, _
                                                txtNumCampioni4.TextChanged, txtPeriodoCamp4.TextChanged
        ' The sender is cast to RegExTextBox2, so only those boxes may be wired to this handler.
        Dim t As RegExTextBox2 = CType(sender, RegExTextBox2)
        If t.IsValid Then
            EP.SetError(t, "")
        Else
            EP.SetError(t, t.GetErrorMessage)
        End If
        Me.AggiornaDurata()
        lModificato = True
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    Private Sub AggiornaDurata()
        Dim h As Long
        Dim m As Long
        Dim s As Long

        Try
            ' The duration is sample period times sample count, treated as seconds and shown as
            ' hours:minutes with seconds dropped and no zero padding. For example, 30 × 250 = 7500
            ' s, giving h = 2 and m = (7500 − 7200) \ 60 = 5, so the label reads "2:5". Empty or
            ' non-numeric text makes the conversion throw, and the label is blanked.
            s = CType(txtPeriodoCamp1.Text, Long) * CType(txtNumCampioni1.Text, Long)
            h = s \ 3600
            m = (s - h * 3600) \ 60
            lblDurata1.Text = String.Format("{0}:{1}", h, m)
        Catch ex As Exception
            lblDurata1.Text = ""
        End Try

        Try
            s = CType(txtPeriodoCamp2.Text, Long) * CType(txtNumCampioni2.Text, Long)
            h = s \ 3600
            m = (s - h * 3600) \ 60
            lblDurata2.Text = String.Format("{0}:{1}", h, m)
        Catch ex As Exception
            lblDurata2.Text = ""
        End Try
        Try
            s = CType(txtPeriodoCamp3.Text, Long) * CType(txtNumCampioni3.Text, Long)
            h = s \ 3600
            m = (s - h * 3600) \ 60
            lblDurata3.Text = String.Format("{0}:{1}", h, m)
        Catch ex As Exception
            lblDurata3.Text = ""
        End Try

        Try
            s = CType(txtPeriodoCamp4.Text, Long) * CType(txtNumCampioni4.Text, Long)
            h = s \ 3600
            m = (s - h * 3600) \ 60
            lblDurata4.Text = String.Format("{0}:{1}", h, m)
        Catch ex As Exception
            lblDurata4.Text = ""
        End Try

    End Sub

    Private Sub chkTrigger_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTrigger1.CheckedChanged, chkTrigger2.CheckedChanged, chkTrigger3.CheckedChanged, chkTrigger4.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        ' The group box is picked from the last character of the checkbox name, so these names
        ' must end in a single digit from 1 to 4.
        Dim cBase As Control = ControlUtils.ControlFromName(tpTrend, "GroupBox" & (chk.Name.Substring(chk.Name.Length - 1)))
        If chk.Checked Then
            ' Checking Trigger unchecks the previous control in the group box's tab order, which
            ' must be a CheckBox. This keeps the two choices mutually exclusive. Unchecking does
            ' not loop back, because the other handler acts only when its box becomes checked.
            CType(cBase.GetNextControl(chk, False), CheckBox).Checked = False
        End If
        lModificato = True
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    Private Sub chkGruppo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGruppo1.CheckedChanged, chkGruppo2.CheckedChanged, chkGruppo3.CheckedChanged, chkGruppo4.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        Dim cBase As Control = ControlUtils.ControlFromName(tpTrend, "GroupBox" & (chk.Name.Substring(chk.Name.Length - 1)))
        If chk.Checked Then
            ' This is the mirror of the trigger handler: it unchecks the next control forward in
            ' tab order.
            CType(cBase.GetNextControl(chk, True), CheckBox).Checked = False
        End If
        lModificato = True
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    Private Sub Modifica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles chkCSV1.CheckedChanged, chkCSV2.CheckedChanged, _
                                                chkCSV3.CheckedChanged, chkCSV4.CheckedChanged
        lModificato = True
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    ''' <summary>
    ''' Only the eight numeric textboxes affect validity; the checkbox states never block saving.
    ''' </summary>
    Private Function OK() As Boolean
        Return txtNumCampioni1.IsValid AndAlso txtNumCampioni2.IsValid AndAlso _
                txtNumCampioni3.IsValid AndAlso txtNumCampioni4.IsValid AndAlso _
                txtPeriodoCamp1.IsValid AndAlso txtPeriodoCamp2.IsValid AndAlso _
                txtPeriodoCamp3.IsValid AndAlso txtPeriodoCamp4.IsValid
    End Function

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return lModificato
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Salva uses the same path as Apply, so it has the same precondition that every numeric
        ' box holds a parsable integer.
        btnApplica_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic is the Tag of the selected page in tc, so each page needs a non-null
            ' Tag.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub
End Class
