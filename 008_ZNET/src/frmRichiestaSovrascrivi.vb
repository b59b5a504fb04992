''' <summary>
''' Asks the user whether to overwrite an item, substituting the two constructor arguments into the
''' label's %VAR1% and %VAR2% placeholders. Each of the four buttons stores its choice and closes
''' the dialog with OK, so the caller reads GetRisposta afterwards.
''' </summary>
Public Class frmRichiestaSovrascrivi

    Public Enum Risposta
        SI
        SI_TUTTI
        NO
        NO_TUTTI
    End Enum
    ''' <summary>
    ''' Starts as SI, the enum's zero value, and stays SI if the form closes without a button press.
    ''' </summary>
    Private _risposta As Risposta

    Public Sub New(ByVal var1 As String, ByVal var2 As String)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().
        lbl.Text = lbl.Text.Replace("%VAR1%", var1)
        lbl.Text = lbl.Text.Replace("%VAR2%", var2)
    End Sub

    ReadOnly Property GetRisposta() As Risposta
        Get
            Return _risposta
        End Get
    End Property

    Private Sub btnSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSi.Click
        _risposta = Risposta.SI
        ' Every button returns OK, so DialogResult cannot tell the four answers apart; only
        ' GetRisposta can.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnSiTutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiTutti.Click
        _risposta = Risposta.SI_TUTTI
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        _risposta = Risposta.NO
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNoTutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoTutti.Click
        _risposta = Risposta.NO_TUTTI
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
