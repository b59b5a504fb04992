' Edits an existing Variabile through the SelVar control for a given applet kind. The constructor
' raises flag around loading the variable, then turns on edit mode, and Variabile returns SelVar's
' current value.
Namespace ZNET.HTML
Friend Class frmVar1

    Public Sub New(ByVal v As Variabile, ByVal tipo As tipoApplet)
        InitializeComponent()
        SelVar.Tipo = tipo
        If Not DesignMode Then
            SelVar.flag = True
            SelVar.Variabile = v
            SelVar.flag = False
            SelVar.Edit(True)
        End If
    End Sub

    Public ReadOnly Property Variabile() As Variabile
        Get
            Return SelVar.Variabile
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
End Namespace
