' Edits the telecontrol settings of a TWS object through three child controls: alarm call, SMS
' commands and data log. On load, the alarm-call and SMS controls are filled from the TWS; Apply
' saves the data log and writes the SMS and alarm-call settings back, and OK applies, then closes.
' Any text change marks the form modified and enables Apply and OK only while all three controls
' report valid data. The IChiusura members expose validity and the modified flag, and save through
' the same Apply path.
Imports Landador.Utility

Public Class frmTelecontrollo
    Implements IChiusura

    Private lModificato As Boolean
    ''' <summary>
    ''' Read into the child controls on load and written back from them on Apply.
    ''' </summary>
    Private mPlcTWS As TWS

    Sub New(ByVal PlcTWS As TWS)
        ' The data-log panel is built on the project, so it is known before the designer runs.
        mPlcTWS = PlcTWS

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormBorderStyle = FormBorderStyle.None

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtlChiamataSuAllarme.TwsToCtl(mPlcTWS)
        CtlComandiSMS.TwsToCtl(mPlcTWS)

        ' Clearing the flag after filling leaves the form unmodified at open, whatever change
        ' events the filling raised.
        tc.SelectedIndex = 0
        Me.lModificato = False
        Me.btnApplica.Enabled = False
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        CtlLogDati.Salva()
        CtlComandiSMS.CtlToTws()
        CtlChiamataSuAllarme.CtlToTws()
        lModificato = False
        btnApplica.Enabled = False

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK reuses Apply, so it writes back even when nothing changed.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub

    Private Sub Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlComandiSMS.TextChanged, CtlLogDati.TextChanged, CtlChiamataSuAllarme.TextChanged
        lModificato = True
        ' If SMS commands are valid but the data log is not, OK() is False and both Apply and OK
        ' are disabled.
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub

    Private Function OK() As Boolean
        Return CtlComandiSMS.IsOK AndAlso CtlLogDati.DatiOK AndAlso CtlChiamataSuAllarme.IsOK
    End Function

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' The help topic is the Tag of the selected tab page.
        If e.KeyCode = Keys.F1 Then Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedPage.Tag.ToString, Nothing)
    End Sub


    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return lModificato
        End Get
        Set(ByVal value As Boolean)
            lModificato = value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Saving from outside runs exactly the Apply path.
        btnApplica_Click(Nothing, Nothing)

    End Sub
End Class
