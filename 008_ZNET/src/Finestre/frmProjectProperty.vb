' Lets the user edit a project's properties held in a TWS.OpzioniTWS object. When the form loads,
' toFrm copies name, author, dates and notes into the controls. Only btnOK_Click calls fromFrm, so
' changes reach the shared options object only on OK. The name and author boxes are checked as the
' user types, and their validity drives the error icons and the OK button.
Namespace Finestre
Public Class frmProjectProperty
    Inherits System.Windows.Forms.Form


    Private mOpzioni As TWS.OpzioniTWS
    Dim EP As New ErrorProvider(Me)

    Public Sub New(ByVal opz As TWS.OpzioniTWS)
        MyBase.New()
        InitializeComponent()
        mOpzioni = opz
    End Sub

    Private Sub toFrm()
        With mOpzioni
            txtNome.Text = .NomeProgetto
            txtAutore.Text = .AutoreProgetto
            Dim Culture As Globalization.CultureInfo = Config.GetCultureInfo()
            ' Both dates use the "F" pattern (full date plus long time) in the culture returned by
            ' Config, and they are display-only because fromFrm never writes them back.
            lblDataCreazione.Text = .DataCreazione.ToString("F", Culture)
            lblDataUltimaModifica.Text = .DataUltimaModifica.ToString("F", Culture)
            txtNote.Text = .Note
        End With
    End Sub

    Private Sub fromFrm()
        With mOpzioni
            .NomeProgetto = txtNome.Text
            .AutoreProgetto = txtAutore.Text
            .Note = txtNote.Text
        End With
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        toFrm()
    End Sub

    Private Sub txtNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtAutore.TextChanged
        Dim Txt As Landador.Controlli.RegExTextBox2
        Txt = CType(sender, Landador.Controlli.RegExTextBox2)
        If Txt.IsValid Then
            EP.SetError(Txt, String.Empty)
        Else
            EP.SetError(Txt, Txt.GetErrorMessage)
        End If
        ' Only the name's validity enables OK, so an invalid author shows an error icon but can
        ' still be saved.
        btnOK.Enabled = txtNome.IsValid
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        fromFrm()
        Me.Close()
    End Sub
End Class
End Namespace
