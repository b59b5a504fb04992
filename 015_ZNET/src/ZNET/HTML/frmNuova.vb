' Dialog for naming a new page and choosing its kind. The name lives only in the text box, and OK
' is enabled only while it is non-empty. Tipo translates between the four radio buttons and
' TipoPagina.
Namespace ZNET.HTML
Friend Class frmNuova

    Private mEP As New ErrorProvider(Me)

    Sub New(ByVal nome As String)

        Me.InitializeComponent()

        ' Going through the property writes the text box, so TextChanged runs and sets OK's
        ' enabled state for the initial name.
        Me.Nome = nome

    End Sub

    Public Property Nome() As String
        Get
            Nome = Me.txtNomePagina.Text
        End Get
        Set(ByVal Value As String)
            Me.txtNomePagina.Text = Value
        End Set
    End Property

    Public Property Tipo() As TipoPagina
        Get
            ' If no radio button is checked, no branch assigns, and the getter returns
            ' TipoPagina's default value.
            If Me.rbPaginaVuota.Checked Then
                Tipo = TipoPagina.Vuota
            ElseIf Me.rbPaginaGrafico.Checked Then
                Tipo = TipoPagina.ConGrafico
            ElseIf Me.rbPaginaWebcam.Checked Then
                Tipo = TipoPagina.Webcam
            ElseIf Me.rbPaginaTotalizzatori.Checked Then
                Tipo = TipoPagina.GraficoTotalizzatori
            End If
        End Get
        Set(ByVal Value As TipoPagina)
            ' Any value outside these four cases leaves the current selection unchanged.
            Select Case Value
                Case TipoPagina.Vuota
                    Me.rbPaginaVuota.Checked = True

                Case TipoPagina.ConGrafico
                    Me.rbPaginaGrafico.Checked = True

                Case TipoPagina.Webcam
                    Me.rbPaginaWebcam.Checked = True

                Case TipoPagina.GraficoTotalizzatori
                    Me.rbPaginaTotalizzatori.Checked = True
            End Select
        End Set
    End Property

    Private Sub txtNomePagina_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomePagina.TextChanged
        btnOK.Enabled = (Me.txtNomePagina.Text.Length > 0)
    End Sub

    Private Sub frmNuova_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
End Namespace
