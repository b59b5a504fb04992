' Fills a read-only panel of licence details from lm after calling FindLicence, then shows the
' application's own points and version. When IsLicenced is False, the licence fields are masked
' with asterisks.
Imports System.Windows.Forms
Imports ZNET.Risorse

Namespace ZNET
Public Class frmRegMx

#Region "Costruttori e metodi Dispose()"


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region


#Region " Windows Form Designer generated code "

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconDataRecorder

        lm.FindLicence()

        If lm.IsLicenced Then
            lblUser.Text = lm.User
            ' A Punti value of zero is shown as the unlimited text rather than as a number.
            If lm.Punti = 0 Then
                lblPunti.Text = Testi.PuntiIllimitati
            Else
                lblPunti.Text = lm.Punti.ToString
            End If
            ' MinorVersionMax is padded to two digits, so major 3 and minor 7 display as 3.07.
            lblVersioneMax.Text = lm.MajorVersionMax.ToString & "." & lm.MinorVersionMax.ToString("00")
            ' Indexes 0 to 3 of lm map, in order, to the four option labels.
            If lm(0) Then
                lblOpzione1.Text = Testi.Abilitato
            Else
                lblOpzione1.Text = Testi.Disabilitato
            End If
            If lm(1) Then
                lblOpzione2.Text = Testi.Abilitato
            Else
                lblOpzione2.Text = Testi.Disabilitato
            End If
            If lm(2) Then
                lblOpzione3.Text = Testi.Abilitato
            Else
                lblOpzione3.Text = Testi.Disabilitato
            End If
            If lm(3) Then
                lblOpzione4.Text = Testi.Abilitato
            Else
                lblOpzione4.Text = Testi.Disabilitato
            End If
        Else
            lblPunti.Text = "***"
            lblUser.Text = "************"
            lblVersioneMax.Text = "**.**"
            lblOpzione1.Text = Testi.Abilitato
            lblOpzione2.Text = Testi.Abilitato
            lblOpzione3.Text = Testi.Abilitato
            lblOpzione4.Text = Testi.Abilitato
        End If
        lblPuntiApp.Text = PuntiApp.ToString
        ' Uses the same two-digit minor format as the licence version, so the two can be compared
        ' on screen.
        lblVersioneApp.Text = Landador.Configurazione.App.VersioneMaggiore.ToString & "." & Landador.Configurazione.App.VersioneMinore.ToString("00")
    End Sub

    Private Sub btnTipoLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoLicenza.Click

    End Sub

#End Region

End Class
End Namespace
