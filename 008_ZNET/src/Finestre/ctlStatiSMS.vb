' Loads three child editors from one shared TWS object, using indices 0, 1 and 2, then tracks
' edits and writes them back through Apply, OK or Salva. Each text change updates an error marker
' and the button states. Apply copies every editor back and flags the TWS as modified. OK applies
' and then disposes the control, while Annulla disposes it without writing anything back.
Imports Landador

Namespace Finestre
Public Class ctlStatiSMS
    Implements IChiusura

    ''' <summary>
    ''' ErrorProvider owned by this control; it marks invalid text boxes that raise TextChanged
    ''' inside the child editors.
    ''' </summary>
    Dim mEP As New ErrorProvider(Me)
    Private mModificato As Boolean
    Private mTWS As TWS

    Public Sub New(ByVal parTWS As TWS)
        InitializeComponent()
        mTWS = parTWS
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' toFrm runs before the flag is cleared, because filling the editors can raise TextChanged
        ' and set mModificato through modifica.
        toFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub toFrm()
        ctlStatoSMS0.ToCtl(mTWS, 0)
        ctlStatoSMS1.ToCtl(mTWS, 1)
        ctlStatoSMS2.ToCtl(mTWS, 2)
    End Sub
    Private Sub fromFrm()
        ctlStatoSMS0.FromCtl()
        ctlStatoSMS1.FromCtl()
        ctlStatoSMS2.FromCtl()
        mTWS.Modificato = True
    End Sub

    ''' <summary>
    ''' Only RegExTextBox2 senders expose validity, so the check guards the cast; every sender still
    ''' reaches modifica.
    ''' </summary>
    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlStatoSMS0.TextChanged, ctlStatoSMS1.TextChanged, ctlStatoSMS2.TextChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            With CType(sender, Landador.Controlli.RegExTextBox2)
                If .IsValid Then
                    mEP.SetError(CType(sender, Control), String.Empty)
                Else
                    mEP.SetError(CType(sender, Control), .GetErrorMessage)
                End If
            End With
        End If
        modifica()
    End Sub
    Private Sub modifica()
        mModificato = True
        ' OK is enabled only when all three editors report IsOK; Apply then follows OK, because
        ' mModificato was just set.
        btnOK.Enabled = (ctlStatoSMS0.IsOK AndAlso ctlStatoSMS1.IsOK AndAlso ctlStatoSMS2.IsOK)
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick reuses the Apply handler and does nothing while Apply is disabled, so OK
        ' with no pending edit only disposes.
        btnApplica.PerformClick()
        Dispose()
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        btnApplica.Enabled = False
        Dispose()
    End Sub
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
    End Sub

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            ' Returns the validity last computed in modifica, as held by the OK button's Enabled
            ' state.
            Return btnOK.Enabled
        End Get
    End Property
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property
    Public Sub Salva() Implements IChiusura.Salva
        ' Saves only when Apply is enabled, because PerformClick ignores a disabled button.
        btnApplica.PerformClick()
    End Sub
End Class
End Namespace
