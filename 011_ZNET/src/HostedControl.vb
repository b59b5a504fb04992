Imports System.Windows.Forms

''' <summary>
''' Aiuta nella gestione dell'inserimento
''' di un controllo dentro l'area editabile di un <see cref="C1.Win.C1FlexGrid.C1FlexGrid"/>.
''' </summary>
Friend Class HostedControl

    '-------------------------------------------------------------------------
    Private mGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Private mControl As System.Windows.Forms.Control
    Private mRow As C1.Win.C1FlexGrid.Row
    Private mCol As C1.Win.C1FlexGrid.Column

    ''' <summary>
    ''' Inserisce nella posizione desiderata il Control desiderato. 
    ''' </summary>
    '''<param name="grid"> il controllo grid in cui inserire il controllo </param>
    ''' <param name="row"> riga del control</param>
    ''' <param name="col">colonna del control </param>
    Friend Sub New(grid As C1.Win.C1FlexGrid.C1FlexGrid, hosted As System.Windows.Forms.Control, row As Integer, col As Integer)
        mGrid = grid
        mControl = hosted
        mRow = grid.Rows(row)
        mCol = grid.Cols(col)
        ' Adding the control to the grid's own Controls lets the cell rectangle from GetCellRect
        ' be used directly as its Bounds.
        mGrid.Controls.Add(mControl)
    End Sub
    
    '-------------------------------------------------------------------------
    ''' <summary>
    ''' Riposiziona <see cref="Control"/> per adattarsi alla cella occupata.
    ''' </summary>
    Friend Function UpdatePosition() As Boolean

        ' The stored Row and Column objects give the cell's current index each time, even after
        ' rows or columns move.
        Dim r As Integer = mRow.Index
        Dim c As Integer = mCol.Index

        ' A negative index means the row or column is no longer in the grid; return False and
        ' leave the control as it is.
        If (r < 0 OrElse c < 0) Then
            Return False
        End If

        ' Passing False keeps the grid from scrolling to the cell.
        Dim rcCell As Rectangle = mGrid.GetCellRect(r, c, False)
        ' An empty rectangle or one outside the client area means the cell cannot be seen, so hide
        ' the control.
        If (rcCell.Width <= 0 OrElse rcCell.Height <= 0) OrElse rcCell.IntersectsWith(mGrid.ClientRectangle) = False Then
            'messo fuori concomitanza
            mControl.Visible = False
        Else
            mControl.Bounds = rcCell
            mControl.Visible = True
        End If

        ' True means the cell still exists, even when the control was hidden.
        Return True

    End Function

    '-------------------------------------------------------------------------
    Public ReadOnly Property Control() As Control
        Get
            Return mControl
        End Get
    End Property

End Class
