' Dialog that lets the user choose a grid width and height, starting from the size passed to the
' constructor. Load shows that size. Each edit of the two text boxes updates its error icon and
' enables Set only when both boxes are valid. Set or CancelSet writes the new value and enables
' OK. The caller reads GridSize after the dialog closes; GridSize stays an empty Size until Set or
' CancelSet runs.
Namespace ZNET.HTML
Public Class frmOpzioniGriglia

    Dim EP As New ErrorProvider(Me)
    Private mGridSize As Size
    Private mGridSize_Old As Size
    Public ReadOnly Property GridSize() As Size
        Get
            Return mGridSize
        End Get
    End Property

    Public Sub New(ByVal dimGriglia As Size)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mGridSize_Old = dimGriglia

    End Sub

    Private Sub frmOpzioniGriglia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A 1×1 size means no grid and shows as "- , -". For example, (1,1) shows "- , -" but
        ' (10,1) shows "10 , 1".
        If mGridSize_Old.Height <> 1 OrElse mGridSize_Old.Width <> 1 Then
            lblDimAttuali.Text = mGridSize_Old.Width & " , " & mGridSize_Old.Height
        Else
            lblDimAttuali.Text = "- , -"
        End If
    End Sub

    Private Sub EventiValidating(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVerticale.TextChanged, txtOrizzontale.TextChanged
        ' The cast assumes both handled boxes are RegExTextBox2. Passing an empty message clears
        ' the error icon.
        Dim ctrl As Landador.Controlli.RegExTextBox2 = sender
        If ctrl.IsValid Then
            EP.SetError(ctrl, "")
        Else
            EP.SetError(ctrl, ctrl.GetErrorMessage)
        End If
        SetButtons()
    End Sub

    Private Sub SetButtons()
        btnSet.Enabled = (txtOrizzontale.IsValid AndAlso txtVerticale.IsValid)
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim w, h As Integer
        ' A box can pass its pattern check and still fail integer parsing. In that case neither
        ' dimension changes.
        If Not Integer.TryParse(txtOrizzontale.Text, w) OrElse Not Integer.TryParse(txtVerticale.Text, h) Then Return
        mGridSize.Width = w
        mGridSize.Height = h
        lblDimAttuali.Text = mGridSize.Width & " , " & mGridSize.Height
        btnOK.Enabled = True
    End Sub

    Private Sub btnCancelSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelSet.Click
        ' Uses the same 1×1 "no grid" value that Load recognises.
        mGridSize.Width = 1
        mGridSize.Height = 1
        lblDimAttuali.Text = "- , -"
        btnOK.Enabled = True
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
End Namespace
