' Shows the data set's Connection table in a grid and returns the row the user picks through the
' Connection property. Grid rows are mapped back to data rows by getConnection, which reads the
' DataRowView bound to the grid row. OK is only enabled while the current row has a non-blank
' ProgettoZNET, and a double-click on a cell picks that row and closes with OK at once.
Imports Landador.Utility
Imports Landador.Extensions
Imports ZNET.Moduli
Imports ZNET.Variabili
Imports ZNET.DataRec
Imports C1.Win.FlexReport

Namespace ZNET.Finestre
Public Class frmSceltaConnessione
    Private mDS As DataRecDS
    ''' <summary>
    ''' Stays Nothing unless OK or a double-click chose a row.
    ''' </summary>
    Private mConnection As DataRecDS.ConnectionRow = Nothing

    Public Sub New(dataRecDS As DataRecDS)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mDS = dataRecDS
    End Sub

    ReadOnly Property Connection() As DataRecDS.ConnectionRow
        Get
            Return mConnection
        End Get
    End Property

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        With grd
            ' Doubles the header row height, giving header text room for two lines.
            .Rows(0).Height = .Rows(0).HeightDisplay * 2
        End With

        setHeaderText()

        bsConnectionDataTable.DataSource = mDS.Connection

    End Sub

    Private Sub setHeaderText()
        grd.Styles("Fixed").BackColor = modMainDR.GradientColor1
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A fixed header row or a position past the last row picks nothing; DialogResult None
        ' keeps the modal form open.
        If grd.RowSel < grd.Rows.Fixed OrElse grd.RowSel >= grd.Rows.Count Then
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        mConnection = getConnection(grd.RowSel)
    End Sub

    Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseDown
        Dim flexGrid As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)

        If e.Button <> System.Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If

        With flexGrid
            .Focus()
            Dim ht As C1.Win.C1FlexGrid.HitTestInfo
            ht = .HitTest(e.X, e.Y)

            ' Clicks on the header rows leave the selection alone.
            If ht.Row < .Rows.Fixed Then
                Exit Sub
            End If

            ' actually this does not allow to preserve the active regione of selection when a right click is done,
            ' but it is too much for this flat fgrid.  
            If Not .Selection.ContainsRow(ht.Row) Then
                .Col = ht.Column
                .Row = ht.Row
            End If

        End With

    End Sub

    Private Sub grd_BeforeDoubleClick(sender As Object, e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles grd.BeforeDoubleClick
        With DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)

            Dim ht As C1.Win.C1FlexGrid.HitTestInfo = .HitTest(e.X, e.Y)

            If ht.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                ' Cancels the grid's own double-click handling so the click only selects the
                ' connection.
                e.Cancel = True

                If .Equals(grd) Then
                    mConnection = getConnection(ht.Row)

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If

            End If
        End With

    End Sub

    Private Sub grd_GetUnboundValue(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.UnboundValueEventArgs) Handles grd.GetUnboundValue
        Dim r As DataRecDS.ConnectionRow = getConnection(e.Row)
        ' The unbound column shows the project name held in the bound connection row.
        e.Value = r.NomeProgettoZNET
    End Sub

    Private Function getConnection(row As Integer) As DataRecDS.ConnectionRow
        ' Only valid for data rows; fixed rows have no bound DataRowView.
        Dim dv As DataRowView = DirectCast(grd.Rows(row).DataSource, DataRowView)
        Return DirectCast(dv.Row, DataRecDS.ConnectionRow)
    End Function

    Private Sub grd_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles grd.AfterRowColChange
        Dim r As DataRecDS.ConnectionRow = getConnection(grd.RowSel)
        btnOK.Enabled = r.ProgettoZNET.IsNotEmptyOrWhiteSpace()
    End Sub
End Class

End Namespace
