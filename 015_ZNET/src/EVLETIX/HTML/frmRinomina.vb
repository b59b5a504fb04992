' Lets the user edit a page name and only accept it while it passes the text box's own validation.
' The constructor seeds the box through Nome, which reads and writes the text directly. Each text
' change asks the RegExTextBox2 whether it is valid, then shows or clears an error icon and
' enables or disables OK. OK closes with DialogResult.OK, and the caller then reads Nome.
Namespace EVLETIX.HTML
Friend Class frmRinomina
    Inherits System.Windows.Forms.Form
    Private EP As New ErrorProvider(Me)

    Public Sub New(ByVal nome As String)
        MyBase.New()

        'Richiesto da Progettazione Windows Form.
        InitializeComponent()

        ' If the new name differs from the box's current text, this assignment raises TextChanged,
        ' so the initial name is checked before the dialog appears.
        Me.Nome = nome


    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Public Property Nome() As String
        Get
            Return Me.txtNomePagina.Text
        End Get
        Set(ByVal Value As String)
            Me.txtNomePagina.Text = Value
        End Set
    End Property

    Private Sub frmRinomina_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor
    End Sub

    Private Sub txtNomePagina_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomePagina.TextChanged
        ' Only txtNomePagina is wired to this handler, so the cast relies on that box being a
        ' RegExTextBox2.
        Dim sndr As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
        If sndr.IsValid Then
            ' An empty message removes the error icon from the box.
            EP.SetError(sndr, "")
            btnOK.Enabled = True
        Else
            EP.SetError(sndr, sndr.GetErrorMessage())
            btnOK.Enabled = False
        End If
    End Sub
End Class
End Namespace
