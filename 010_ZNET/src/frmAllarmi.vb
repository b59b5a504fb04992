' Edits alarm settings held by the shared PlcTWS object. Loading has PlcTWS check its alarms, then
' fills CtlSMSAlarm and eight alarm controls from it. Edits in CtlSMSAlarm mark the form modified,
' and Apply, OK and Salva all write that control back to PlcTWS through the Apply handler.
Option Explicit On 
Public Class frmAllarmi
    Implements IChiusura

    Dim lModificato As Boolean                  ' Flag di modifica

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        tpAllarmi.Text = TestiNs.TestiLoc.frmMain.ImpostazioniComuni
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Seleziona per default il primo TAB
        tc.SelectedIndex = 0
        PlcTWS.ControllaAllarmi()
        CtlSMSAlarm.TwsToCtl(PlcTWS)
        CtlAllarmi1.LoadData(PlcTWS)
        CtlAllarmi2.LoadData(PlcTWS)
        CtlAllarmi3.LoadData(PlcTWS)
        CtlAllarmi4.LoadData(PlcTWS)
        CtlAllarmi5.LoadData(PlcTWS)
        CtlAllarmi6.LoadData(PlcTWS)
        CtlAllarmi7.LoadData(PlcTWS)
        CtlAllarmi8.LoadData(PlcTWS)
        ' Reset after the controls are filled, so loading leaves the form unmodified with Apply
        ' disabled.
        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' Salvo nel controllo le modifiche effettuate nella griglia
        CtlSMSAlarm.CtlToTws()
        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Reuses the Apply handler, which ignores its arguments, so OK saves and then closes.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closes without calling CtlToTws, so pending edits are not written to PlcTWS.
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub

    Private Sub Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlSMSAlarm.TextChanged
        lModificato = True
        ' Both buttons follow CtlSMSAlarm.IsOK, so invalid input disables Apply and OK alike.
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    Private Function OK() As Boolean
        OK = CtlSMSAlarm.IsOK
    End Function

    ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            DatiOK = OK()
        End Get
    End Property

    Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            ' The getter returns False whatever lModificato holds; the setter only stores the
            ' value.
            Modificato = False
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Help contestuale
        If (e.KeyCode = Keys.F1) Then
            ' The help topic comes from the selected tab page's Tag, so each page needs a Tag set.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub
End Class
