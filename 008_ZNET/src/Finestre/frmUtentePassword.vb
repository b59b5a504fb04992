' Collects a user name and password in a dialog. SetForm prefills the fields and shows a message,
' and the OK handler copies the typed text into the fields behind the read-only User and Password
' properties.
Namespace Finestre
Public Class frmUtentePassword

    Private mUser As String
    Private mPassword As String
    Public ReadOnly Property User() As String
        Get
            Return Me.mUser
        End Get
    End Property
    Public ReadOnly Property Password() As String
        Get
            Return mPassword
        End Get
    End Property

    ''' <summary>
    ''' Writes only the controls, so User and Password stay Nothing until OK is clicked.
    ''' </summary>
    Public Sub SetForm(ByVal User As String, ByVal Password As String, ByVal MessaggioDiErrore As String)
        Me.txtNomeUtente.Text = User
        Me.txtPassword.Text = Password
        Me.lblMessaggio.Text = MessaggioDiErrore
    End Sub


    ''' <summary>
    ''' Values are saved only on confirmation. Setting DialogResult closes a dialog shown with
    ''' ShowDialog.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        mUser = txtNomeUtente.Text
        mPassword = txtPassword.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub
End Class
End Namespace
