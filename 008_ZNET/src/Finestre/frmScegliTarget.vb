' Dialog for picking the hardware target a project is built for. The user picks one of several
' radio buttons, and any change among the buttons wired to rb_CheckedChanged enables OK. The
' Target property maps whichever button is checked to a TWS.TargetType value when it is read.
Namespace Finestre
Public Class frmScegliTarget
    Inherits System.Windows.Forms.Form

    Private EP As New System.Windows.Forms.ErrorProvider(Me)

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Target is not computed here; it is derived from the radio buttons' state whenever it is
        ' read.
        Me.Close()
    End Sub

    Private Sub rb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTWS4.CheckedChanged, rbPASS2S.CheckedChanged, rbMINIRTU.CheckedChanged, rbS6001RTU.CheckedChanged, rbTWS5.CheckedChanged, rbTWS11.CheckedChanged, rbPASS2S_1.CheckedChanged
        ' Nothing disables OK again, so after the first selection it stays enabled.
        btnOK.Enabled = True
    End Sub

    Public ReadOnly Property Target() As TWS.TargetType
        Get
            ' This is returned when no button is checked, for example if Target is read before any
            ' choice.
            Dim targ As TWS.TargetType = TWS.TargetType.Z_TWS4

            ' The buttons are tested in this fixed order, and the first checked one decides the
            ' result.
            If rbTWS4.Checked Then
                targ = TWS.TargetType.Z_TWS4
            ElseIf rbTWS4_2.Checked Then
                targ = TWS.TargetType.Z_TWS4_2
            ElseIf rbS6001RTU.Checked Then
                targ = TWS.TargetType.S6001
            ElseIf rbPASS2S.Checked Then
                targ = TWS.TargetType.Z_PASS2S
            ElseIf rbPASS2S_1.Checked Then
                targ = TWS.TargetType.Z_PASS2S_1
            ElseIf rbPASS2S_2.Checked Then
                targ = TWS.TargetType.Z_PASS2S_2
            ElseIf rbMINIRTU.Checked Then
                targ = TWS.TargetType.Z_MINIRTU
            ElseIf rbTWS11.Checked Then
                targ = TWS.TargetType.Z_TWS11
            ElseIf rbTWS5.Checked Then
                targ = TWS.TargetType.Z_TWS5
            End If
            Return targ
        End Get
    End Property

End Class
End Namespace
