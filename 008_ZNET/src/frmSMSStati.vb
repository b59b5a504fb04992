''' <summary>
''' Edits a TWS object through the embedded CtlSMSStati control, loading it in frm_Load and writing
''' it back only through btnApplica_Click. Each TextChanged from the control marks the form as
''' modified and enables Apply and OK only while IsOK holds. Through IChiusura a host can check
''' validity, read or clear the modified flag, and call Salva to save.
''' </summary>
Public Class frmSMSStati
    Implements IChiusura
    Private lModificato As Boolean
    Private mPlcTWS As TWS

    Public Sub New(ByVal PlcTWS As TWS)
        MyBase.New()
        InitializeComponent()
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        mPlcTWS = PlcTWS
    End Sub

#Region "Private routines"
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtlSMSStati.TwsToCtl(mPlcTWS)
        tc.SelectedIndex = 0
        ' Cleared after TwsToCtl so that filling the control does not itself count as a user
        ' change.
        lModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        Me.CtlSMSStati.CtlToTws()
        lModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saves through the same path as Apply, then closes the form.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Cancel closes without CtlToTws, so this form does not apply edits in the control to the
        ' TWS.
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub
    Private Sub Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlSMSStati.TextChanged
        lModificato = True
        ' Apply and OK follow IsOK. For example, an invalid entry disables both even though
        ' lModificato stays True.
        btnApplica.Enabled = OK()
        btnOK.Enabled = btnApplica.Enabled
    End Sub
    Private Function OK() As Boolean
        OK = CtlSMSStati.IsOK

    End Function
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)

    End Sub
#End Region
#Region "IChiusura"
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
        ' Gives the host the same save step as the Apply button, which also clears lModificato.
        btnApplica_Click(Nothing, Nothing)
    End Sub
#End Region
End Class
