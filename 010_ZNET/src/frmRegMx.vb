''' <summary>
''' Shows the licensed user and whether the option tested by LicenzaIEC_OK is enabled when LicenzaOK
''' passes; otherwise it shows a masked user with the option disabled. The button only sets
''' Config.SoftwareLicence.
''' </summary>
Public Class frmRegMx

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        If LicenzaOK() Then
            Me.lblUser.Text = lm.User
            If LicenzaIEC_OK() Then
                Me.lblOption1.Text = TestiNs.TestiLoc.Common.Abilitato
            Else
                Me.lblOption1.Text = TestiNs.TestiLoc.Common.Disabilitato
            End If
        Else
            Me.lblUser.Text = "************"
            Me.lblOption1.Text = TestiNs.TestiLoc.Common.Disabilitato
        End If
    End Sub

    Private Sub btnTipoLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoLicenza.Click
        Config.SoftwareLicence = True
    End Sub


End Class
