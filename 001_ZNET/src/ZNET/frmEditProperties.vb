' A modal dialog that edits a channel's decimal count and pen color; the channel given to the
' constructor is read on load and written back on OK.
Namespace ZNET
Public Class frmEditProperties

    Private mCanale As Channel
    Public Sub New(ByVal canale As Channel)
        InitializeComponent()
        mCanale = canale
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The index equals the count, because items 0 to 5 are added in order; digital channels
        ' leave the index at -1.
        If cmbDecimals.SelectedIndex >= 0 Then mCanale.Decimals = cmbDecimals.SelectedIndex
        mCanale.PenColor = cpPenColor.Color
    End Sub

    Private Sub frmEditDecimals_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Int32 = 0 To 5
            cmbDecimals.Items.Add(i)
        Next
        If mCanale.DataType = Modbus.TipoDiDati.eDIGIT Then
            cmbDecimals.Enabled = False
        Else
            cmbDecimals.SelectedIndex = mCanale.Decimals
        End If
        cpPenColor.Color = mCanale.PenColor
    End Sub

End Class
End Namespace
