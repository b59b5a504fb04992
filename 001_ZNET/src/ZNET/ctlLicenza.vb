' Fills a user control's labels with the licence values read through lm and with the running
' application's own points and version, so the two can be compared. On load the background blend
' is set first, then init fills the labels once. The close button disposes the control.
Imports Landador.Controlli
Namespace ZNET
Public Class ctlLicenza

    Sub New()

        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()

    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        bp.Blend = New BlendFill(BlendStyle.Diagonal, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
        init()
    End Sub

    Private Sub init()
        ' FindLicence is called before IsLicenced or any other licence value is read.
        lm.FindLicence()
        If lm.IsLicenced Then
            lblUser.Text = lm.User
            ' A points value of zero shows the unlimited-points text instead of the number.
            If lm.Punti = 0 Then
                lblPunti.Text = Risorse.Testi.PuntiIllimitati
            Else
                lblPunti.Text = lm.Punti.ToString
            End If

            ' The minor version is padded to two digits, so major 3 and minor 5 display as 3.05.
            lblVersioneMax.Text = lm.MajorVersionMax.ToString & "." & lm.MinorVersionMax.ToString("00")

            ' Options is read at indexes 0 to 3, one for each option label.
            If lm.Options(0) Then
                lblOpzione1.Text = Risorse.Testi.Abilitato
            Else
                lblOpzione1.Text = Risorse.Testi.Disabilitato
            End If
            If lm.Options(1) Then
                lblOpzione2.Text = Risorse.Testi.Abilitato
            Else
                lblOpzione2.Text = Risorse.Testi.Disabilitato
            End If
            If lm.Options(2) Then
                lblOpzione3.Text = Risorse.Testi.Abilitato
            Else
                lblOpzione3.Text = Risorse.Testi.Disabilitato
            End If
            If lm.Options(3) Then
                lblOpzione4.Text = Risorse.Testi.Abilitato
            Else
                lblOpzione4.Text = Risorse.Testi.Disabilitato
            End If
        Else
            ' Without a licence, the user, points and version are shown as asterisks.
            lblPunti.Text = "***"
            lblUser.Text = "************"
            lblVersioneMax.Text = "**.**"
            lblOpzione1.Text = Risorse.Testi.Abilitato
            lblOpzione2.Text = Risorse.Testi.Abilitato
            lblOpzione3.Text = Risorse.Testi.Abilitato
            lblOpzione4.Text = Risorse.Testi.Abilitato
        End If

        ' These run in both branches and use the same version format as the licence maximum.
        lblPuntiApp.Text = PuntiApp().ToString
        lblVersioneApp.Text = Landador.Configurazione.App.VersioneMaggiore.ToString & "." & Landador.Configurazione.App.VersioneMinore.ToString("00")
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Dispose()
    End Sub

    Private Sub modificato(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
End Namespace
