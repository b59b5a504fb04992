' Shows a question whose label text takes two caller-supplied values, then records which of four
' buttons was pressed. Every button closes the dialog with OK, so the caller reads GetRisposta,
' not DialogResult, to learn the choice.
Namespace Finestre
Public Class frmRichiestaSovrascrivi

    Public Sub New(ByVal var1 As String, ByVal var2 As String)

        InitializeComponent()
        ' Each placeholder is replaced wherever it appears in the designer text; if a placeholder
        ' is missing, the text stays as it is.
        lbl.Text = lbl.Text.Replace("%VAR1%", var1)
        lbl.Text = lbl.Text.Replace("%VAR2%", var2)

    End Sub

    Public Enum Risposta
        SI
        SI_TUTTI
        NO
        NO_TUTTI
    End Enum

    ''' <summary>
    ''' Until a button is pressed this holds 0, which is SI, so a dialog closed any other way still
    ''' reports SI.
    ''' </summary>
    Private _risposta As Risposta
    Public ReadOnly Property GetRisposta() As Risposta
        Get
            Return _risposta
        End Get
    End Property

    Private Sub btnSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSi.Click
        _risposta = Risposta.SI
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
End Namespace
