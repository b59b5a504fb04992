' Keeps a Windows Forms control on top of one grid cell. The constructor stores the cell's Row and
' Column objects rather than their indices, and adds the control to the grid. UpdatePosition reads
' the current indices each time, so the control follows rows and columns that have moved.
Imports C1.Win.C1FlexGrid

Namespace ZNET
Friend Class HostedControl
    Private mGrid As C1FlexGrid
    Private mControl As Windows.Forms.Control
    Private mRow As Row
    Private mCol As Column

    Friend Sub New(ByVal grid As C1FlexGrid, ByVal hosted As Windows.Forms.Control, ByVal row As Integer, ByVal col As Integer)
        Me.mGrid = grid
        Me.mControl = hosted
        Me.mRow = grid.Rows(row)
        Me.mCol = grid.Cols(col)
        Me.mGrid.Controls.Add(Me.mControl)
    End Sub

    Friend Function UpdatePosition() As Boolean
        Dim r As Integer = Me.mRow.Index
        Dim c As Integer = Me.mCol.Index
        ' A negative row or column index is the only case that returns False.
        If r < 0 OrElse c < 0 Then Return False
        Dim rcol As Rectangle = Me.mGrid.GetCellRect(r, c, False)
        ' An empty or scrolled-off cell hides the control but still returns True.
        If rcol.Width <= 0 OrElse rcol.Height <= 0 OrElse Not rcol.IntersectsWith(Me.mGrid.ClientRectangle) Then
            Me.mControl.Visible = False
            Return True
        End If

        Me.mControl.Bounds = rcol
        Me.mControl.Visible = True
        Return True
    End Function

    Public ReadOnly Property Control() As Windows.Forms.Control
        Get
            Return Me.mControl
        End Get
    End Property

End Class
End Namespace
