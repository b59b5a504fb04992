Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Barra di attività indeterminata: NumeroPunti punti scorrono da sinistra a destra fra Start e
    ''' Stop.
    ''' </summary>
    Public Class ActivityBar
        Inherits ScrollableControl

#Region " Campi "

        ''' <summary>
        ''' Fires every 60 ms, and each tick moves the dots 4 px. The timer runs only between Start
        ''' and Stop, and OnPaint draws dots only while it is enabled.
        ''' </summary>
        Private WithEvents mTimer As New Timer With {.Interval = 60}
        Private mNumeroPunti As Integer = 5
        ''' <summary>
        ''' X of the leading dot. The other dots trail it by i * passo(), so dot i sits at
        ''' mPosizione - i * passo().
        ''' </summary>
        Private mPosizione As Integer

#End Region

#Region " Costruttore "

        Public Sub New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            ForeColor = SystemColors.Highlight
            Size = New Size(200, 12)
        End Sub

#End Region

#Region " Proprietà e metodi "

        <DefaultValue(5), Category("Appearance"), Description("Numero di punti in movimento.")>
        Public Property NumeroPunti() As Integer
            Get
                Return mNumeroPunti
            End Get
            Set(ByVal value As Integer)
                ' Values below 1 are raised to 1, so at least one dot is always drawn.
                mNumeroPunti = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        Public Sub Start()
            ' Each Start restarts the group from the left edge rather than resuming where Stop
            ' left it.
            mPosizione = 0
            mTimer.Start()
        End Sub

        Public Sub [Stop]()
            mTimer.Stop()
            ' Forces a repaint so that OnPaint, which now returns right after the border, erases
            ' the last dots.
            Invalidate()
        End Sub

#End Region

#Region " Disegno "

        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
            mPosizione += 4
            ' The group re-enters from the left once it has left the bar.
            If mPosizione > ClientSize.Width + mNumeroPunti * passo() Then mPosizione = 0
            Invalidate()
        End Sub

        Private Function passo() As Integer
            ' Spacing between dots. For example, a height of 12 gives 14 px; it never drops below
            ' 4 px.
            Return Math.Max(4, ClientSize.Height + 2)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.SunkenOuter)
            If Not mTimer.Enabled Then Return
            ' Dot diameter is the height minus 4, with a minimum of 2. A height of 12 gives 8 px
            ' dots drawn at y = 2, so they sit inside the sunken border.
            Dim d As Integer = Math.Max(2, ClientSize.Height - 4)
            Using b As New SolidBrush(ForeColor)
                For i As Integer = 0 To mNumeroPunti - 1
                    Dim x As Integer = mPosizione - i * passo()
                    ' A dot is drawn only when it fits wholly inside the bar. Dots entering or
                    ' leaving appear and vanish whole instead of being clipped.
                    If x > 0 AndAlso x + d < ClientSize.Width Then e.Graphics.FillEllipse(b, x, 2, d, d)
                Next
            End Using
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The timer belongs to this control, so it is disposed here; otherwise it would keep
            ' ticking after the control is gone.
            If disposing Then mTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
