' Dialog for entering a name, optionally prefilled from the constructor. Each text change
' validates the box, showing the box's error message through the ErrorProvider and enabling OK
' only when valid. Nome returns the box's current text, not the value passed in.
Imports System.Resources
Imports system.Globalization


Namespace Finestre
Public Class frmNomeTipoModulo
    Private mEP As New ErrorProvider(Me)
    Private mTWS As TWS
    Private mLog As Landador.McLog.Log
    Private mNome As String

#Region "Property"
    Public ReadOnly Property Nome() As String
        Get
            Return Me.txtNome.Text
        End Get
    End Property
#End Region

#Region "Costruttore"
    Public Sub New(ByVal nome As String)
        MyBase.New()

        InitializeComponent()

        mNome = nome
    End Sub
#End Region

#Region "Eventi..."

    Private Sub txtNomeTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'controlla se e' valido:
        If txtNome.IsValid = True Then
            ' An empty string clears the error icon.
            mEP.SetError(txtNome, String.Empty)
            Me.btnOK.Enabled = True
        Else
            mEP.SetError(txtNome, txtNome.GetErrorMessage)
            Me.btnOK.Enabled = False
        End If
    End Sub

    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        ' The handler is attached only here, so the prefill below is the first change it
        ' validates.
        AddHandler Me.txtNome.TextChanged, AddressOf txtNomeTextChanged

        ' Setting a prefilled name raises TextChanged and so runs validation.
        If Not String.IsNullOrEmpty(mNome) Then
            Me.txtNome.Text = mNome
        Else
            ' With no prefill, no text change occurs, so validation is called directly to set the
            ' error and OK state for the empty box.
            txtNomeTextChanged(Me.txtNome, System.EventArgs.Empty)
        End If
        txtNome.Select()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub
#End Region

End Class
End Namespace
