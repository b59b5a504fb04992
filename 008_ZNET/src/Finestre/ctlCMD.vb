' Edits the SMS command settings of a TWS object through the child control ctlComandiSMS. On load,
' toFrm copies TWS values into the child, and Apply starts disabled. Each child TextChanged marks
' the panel modified, updates the error icon, and enables OK and Apply only while the child
' reports IsOK. Apply writes back with FromCtl and flags TWS as modified; OK applies then
' disposes, while Cancel disposes without writing.
Imports Landador

Namespace Finestre
Public Class ctlCMD
    Implements IChiusura

    Private mEP As New ErrorProvider(Me)
    Private mModificato As Boolean
    Private mTWS As TWS
    Public Sub New(ByVal tws As TWS)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent
        mTWS = tws
    End Sub

#Region "inizializzazione"

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        toFrm()

        ' Reset after toFrm so freshly loaded values count as unmodified.
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub toFrm()
        ctlComandiSMS.ToCtl(mTWS)

    End Sub

    Private Sub fromFrm()
        ctlComandiSMS.FromCtl()
        mTWS.Modificato = True
    End Sub

#End Region


#Region "ctl comuni"
    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlComandiSMS.TextChanged
        ' Only RegExTextBox2 senders get an error icon, but every sender still marks the panel
        ' modified.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim rtxt As Landador.Controlli.RegExTextBox2 = sender
            If rtxt.IsValid Then
                mEP.SetError(rtxt, String.Empty)
            Else
                mEP.SetError(rtxt, rtxt.GetErrorMessage)
            End If
        End If
        modifica()

    End Sub
    Private Sub modifica()
        mModificato = True
        btnOK.Enabled = ctlComandiSMS.IsOK
        ' mModificato is always True at this point, so Apply just follows OK's validity.
        btnApplica.Enabled = (btnOK.Enabled AndAlso mModificato)
    End Sub
#End Region


#Region "habstract gestione"
#Region "bottoni"
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromFrm()

        mModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick acts only on an enabled button, so if there is no pending valid change, OK
        ' closes without writing.
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        btnApplica.Enabled = False
        Me.Dispose()
    End Sub


#End Region

#End Region

#Region "help in linea"
    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic key is the selected tab's Tag, the same one btnHelp uses.
            ZNET.Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ZNET.Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)

    End Sub

#End Region

#Region "interfaccia iChiusura"
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            ' Mirrors the enabled state of OK, which modifica sets.
            Return btnOK.Enabled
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

    Public Sub Salva() Implements IChiusura.Salva
        ' This follows the PerformClick rule, so it writes only while Apply is enabled.
        btnApplica.PerformClick()
    End Sub
#End Region


End Class
End Namespace
