''' <summary>
''' Choice of a special character for the texts of the S401 display (frmS401Letture, frmS401Funzioni):
''' one button per symbol the display shows besides letters (the code page 437 symbols and the
''' superscripts that S401's unit of measure takes). A click raises CharSelected with the symbol.
''' </summary>
Public Class frmSpecialChar
    Inherits System.Windows.Forms.Form

#Region " Costanti "
    Private Const CARATTERI As String = "αßΓπΣσµτΦΘΩδ∞φεº²³"
#End Region

    ''' <summary>A symbol was chosen.</summary>
    Public Event CharSelected(ByVal s As String)

    Public Sub New()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ShowInTaskbar = False
        Dim pnl As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .Name = "pnlCaratteri"}
        For Each c As Char In CARATTERI
            Dim btn As New System.Windows.Forms.Button With {.Text = c, .Name = "btn" & AscW(c), .Size = New System.Drawing.Size(32, 32)}
            AddHandler btn.Click, AddressOf carattere_Click
            pnl.Controls.Add(btn)
        Next
        Me.Controls.Add(pnl)
        Me.ClientSize = New System.Drawing.Size(6 * 38 + 6, 3 * 38 + 6)
    End Sub

    Private Sub carattere_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CharSelected(DirectCast(sender, System.Windows.Forms.Button).Text)
    End Sub

End Class
