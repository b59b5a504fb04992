' Registration form that reads the user name, installation code and registration code from lSW and
' shows the resulting licence status. On load it hides the version and points labels, shortens the
' form to match, fills the fields and runs the register handler once so the status is shown at
' once. Name edits are cut to 8 characters and written back to lSW, which refreshes the
' installation code. Registering passes the typed code to lSW.Register and shows the option and
' licence type in blue, or an error in red.
Imports ZNET.TestiNs

Public Class frmRegistrazione

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponent()

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        lblVersioneMax.Visible = False
        lblVersioneApp.Visible = False
        lblPunti.Visible = False
        lblPuntiApp.Visible = False
        lblVerApp.Visible = False
        lblVerMax.Visible = False
        lblPun.Visible = False
        lblPun2.Visible = False
        ' Removes the hidden rows' height: if lblVersioneMax sits 40 px above lblLicenceType, the
        ' form becomes 40 px shorter.
        Me.Height -= lblLicenceType.Top - lblVersioneMax.Top
        'Nome Utente
        txtNomeUtente.Text = lSW.Utente
        If txtNomeUtente.Text = String.Empty Then
            txtCodiceInstallazione.Text = TestiLoc.Common.InserireNomeUtente
            txtCodiceRegistrazione.Text = String.Empty
        Else
            txtCodiceInstallazione.Text = lSW.InstallationCode
            txtCodiceRegistrazione.Text = lSW.RegistrationCode
        End If
        ' The handler ignores sender and e, so passing Nothing is fine; this shows the status for
        ' the stored registration code.
        btnRegistra_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopia.Click
        Clipboard.SetDataObject(txtCodiceInstallazione.Text)
    End Sub

    Private Sub btnAppuntiFrom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAppuntiFrom.Click
        txtCodiceRegistrazione.Text = Clipboard.GetText
    End Sub

    Private Sub btnRegistra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistra.Click
        Dim lRegOK As Boolean = True
        With lSW
            .Register(txtCodiceRegistrazione.Text)
            If .IsLicenced Then
                If .Options(LicenceOptionEnum.Opt1) Then
                    lblOption1.Text = TestiLoc.Common.Abilitato
                Else
                    lblOption1.Text = TestiLoc.Common.Disabilitato
                End If
                ' Any other licence type has no case here, so the label keeps its previous text.
                Select Case .LicenceType
                    Case LicenzaSW.LicenceTypeEnum.LicenseCorporate
                        lblLicenceType.Text = TestiLoc.Common.LicenzaCorporate
                    Case LicenzaSW.LicenceTypeEnum.LicenseSingle
                        lblLicenceType.Text = TestiLoc.Common.LicenzaSingola
                End Select
            Else
                lRegOK = False
                ' These labels stay hidden, but get placeholder text for the failed case.
                lblPunti.Text = "***"
                lblVersioneMax.Text = "**.**"
                lblOption1.Text = TestiLoc.Common.Disabilitato
                lblLicenceType.Text = TestiLoc.Common.RegistrazioneError
            End If
            If lRegOK Then
                lblLicenceType.ForeColor = Color.Blue
            Else
                lblLicenceType.ForeColor = Color.Red
            End If
        End With
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Needs Tag set to the help topic, because ToString on a Nothing Tag throws.
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub btnTipoLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoLicenza.Click
        Config.SoftwareLicence = False
    End Sub

    Private Sub txtCodiceRegistrazione_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodiceRegistrazione.Enter
        ' The cast only works because this handler is attached just to a TextBox.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub txtNomeUtente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomeUtente.TextChanged
        ' Setting Text here raises TextChanged again; that second pass finds 8 characters and does
        ' not cut again, e.g. "ABCDEFGHIJ" becomes "ABCDEFGH".
        If txtNomeUtente.Text.Length > 8 Then
            txtNomeUtente.Text = txtNomeUtente.Text.Substring(0, 8)
        End If

        ' lSW always gets exactly 8 characters, e.g. "ABC" becomes "ABC" plus five spaces, while
        ' the empty-check below tests the unpadded text.
        lSW.Utente = txtNomeUtente.Text.PadRight(8)
        If txtNomeUtente.Text = "" Then
            txtCodiceInstallazione.Text = TestiLoc.Common.InserireNomeUtente
        Else
            txtCodiceInstallazione.Text = lSW.InstallationCode
        End If
    End Sub
End Class
