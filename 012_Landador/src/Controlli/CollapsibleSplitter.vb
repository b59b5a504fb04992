Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Splitter con una maniglia centrale: un clic sulla maniglia (o ToggleState) nasconde o
    ''' mostra ControlToHide, con un'animazione facoltativa. Con ExpandParentForm il form si
    ''' restringe o si allarga della dimensione del controllo nascosto invece di ridistribuire lo
    ''' spazio.
    ''' </summary>
    Public Class CollapsibleSplitter
        Inherits Splitter

#Region " Costanti "

        ''' <summary>
        ''' Length in pixels of the grip along the splitter, centred in the control.
        ''' </summary>
        Private Const LUNGHEZZA_MANIGLIA As Integer = 90

#End Region

#Region " Campi "

        Private mControlToHide As Control
        Private mUseAnimations As Boolean
        Private mAnimationDelay As Integer = 20
        Private mAnimationStep As Integer = 20
        Private mExpandParentForm As Boolean
        Private mVisualStyle As VisualStyles = VisualStyles.Mozilla
        Private mBorderStyle3D As Border3DStyle = Border3DStyle.Flat
        Private mIsCollapsed As Boolean
        ''' <summary>
        ''' Size of ControlToHide taken just before collapsing. It is restored on expand and is also
        ''' the amount by which the form shrinks and grows.
        ''' </summary>
        Private mDimensioneSalvata As Integer
        ''' <summary>
        ''' True while the mouse is over the grip; OnPaint uses it for the highlight.
        ''' </summary>
        Private mSopraManiglia As Boolean

#End Region

#Region " Costruttore "

        Public Sub New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            ' With both minimums at 0, a drag can shrink the neighbouring controls down to
            ' nothing.
            MinExtra = 0
            MinSize = 0
        End Sub

#End Region

#Region " Proprietà "

        <Category("Collapsing Options"), DefaultValue(CType(Nothing, Control))>
        Public Property ControlToHide() As Control
            Get
                Return mControlToHide
            End Get
            Set(ByVal value As Control)
                mControlToHide = value
            End Set
        End Property

        <Category("Collapsing Options"), DefaultValue(False)>
        Public Property UseAnimations() As Boolean
            Get
                Return mUseAnimations
            End Get
            Set(ByVal value As Boolean)
                mUseAnimations = value
            End Set
        End Property

        ''' <summary>
        ''' Millisecondi fra due passi dell'animazione.
        ''' </summary>
        <Category("Collapsing Options"), DefaultValue(20)>
        Public Property AnimationDelay() As Integer
            Get
                Return mAnimationDelay
            End Get
            Set(ByVal value As Integer)
                ' Negative delays become 0, which means no pause between steps.
                mAnimationDelay = Math.Max(0, value)
            End Set
        End Property

        ''' <summary>
        ''' Pixel per passo dell'animazione.
        ''' </summary>
        <Category("Collapsing Options"), DefaultValue(20)>
        Public Property AnimationStep() As Integer
            Get
                Return mAnimationStep
            End Get
            Set(ByVal value As Integer)
                ' At least 1, so the loop in anima always moves and ends.
                mAnimationStep = Math.Max(1, value)
            End Set
        End Property

        <Category("Collapsing Options"), DefaultValue(False)>
        Public Property ExpandParentForm() As Boolean
            Get
                Return mExpandParentForm
            End Get
            Set(ByVal value As Boolean)
                mExpandParentForm = value
            End Set
        End Property

        <Category("Collapsing Options"), DefaultValue(GetType(VisualStyles), "Mozilla")>
        Public Property VisualStyle() As VisualStyles
            Get
                Return mVisualStyle
            End Get
            Set(ByVal value As VisualStyles)
                mVisualStyle = value
                Invalidate()
            End Set
        End Property

        <Category("Collapsing Options"), DefaultValue(GetType(Border3DStyle), "Flat")>
        Public Property BorderStyle3D() As Border3DStyle
            Get
                Return mBorderStyle3D
            End Get
            Set(ByVal value As Border3DStyle)
                mBorderStyle3D = value
                Invalidate()
            End Set
        End Property

        <Browsable(False)>
        Public ReadOnly Property IsCollapsed() As Boolean
            Get
                Return mIsCollapsed
            End Get
        End Property

#End Region

#Region " Comprimi / espandi "

        Private ReadOnly Property Orizzontale() As Boolean
            Get
                ' Top/Bottom docking makes a horizontal splitter that resizes ControlToHide's
                ' Height; any other docking resizes Width.
                Return Dock = DockStyle.Top OrElse Dock = DockStyle.Bottom
            End Get
        End Property

        ''' <summary>
        ''' Nasconde ControlToHide se è visibile, altrimenti lo mostra.
        ''' </summary>
        Public Sub ToggleState()
            If mControlToHide Is Nothing Then Return
            ' Size measured along the axis the splitter moves on.
            Dim dimensione As Integer = If(Orizzontale, mControlToHide.Height, mControlToHide.Width)
            Dim form As Form = FindForm()
            If Not mIsCollapsed Then
                ' Saved before anima shrinks the control, because the animation overwrites its
                ' size.
                mDimensioneSalvata = dimensione
                If mUseAnimations Then anima(dimensione, 0)
                mControlToHide.Visible = False
                ' Once hidden, the control gets its full size back, so the next expand has a real
                ' size to show.
                imposta(mDimensioneSalvata)
                ' The form shrinks by the hidden size, so the remaining controls keep their size
                ' instead of taking the freed space.
                If mExpandParentForm AndAlso form IsNot Nothing Then ridimensionaForm(form, -mDimensioneSalvata)
                mIsCollapsed = True
            Else
                ' The form grows first so that the returning control finds its room already there.
                If mExpandParentForm AndAlso form IsNot Nothing Then ridimensionaForm(form, mDimensioneSalvata)
                mControlToHide.Visible = True
                ' Grows the control from 0 to the saved size in AnimationStep increments.
                If mUseAnimations Then anima(0, mDimensioneSalvata)
                ' Sets the exact saved size whether or not the animation ran.
                imposta(mDimensioneSalvata)
                mIsCollapsed = False
            End If
            Invalidate()
        End Sub

        Private Sub imposta(ByVal dimensione As Integer)
            If Orizzontale Then
                mControlToHide.Height = dimensione
            Else
                mControlToHide.Width = dimensione
            End If
        End Sub

        Private Sub anima(ByVal da As Integer, ByVal a As Integer)
            ' The step sign follows the direction: positive to expand, negative to collapse.
            Dim passo As Integer = If(a > da, mAnimationStep, -mAnimationStep)
            Dim d As Integer = da
            Do While (passo > 0 AndAlso d < a) OrElse (passo < 0 AndAlso d > a)
                d += passo
                ' The last step is clamped onto the target. For example, 150 → 0 with step 20 goes
                ' 130, 110, …, 10, then −10 becomes 0: 8 steps, about 160 ms at the default delay.
                If (passo > 0 AndAlso d > a) OrElse (passo < 0 AndAlso d < a) Then d = a
                imposta(d)
                ' The loop holds the UI thread with Sleep, so a synchronous Refresh is needed to
                ' show each intermediate size.
                mControlToHide.Parent.Refresh()
                Threading.Thread.Sleep(mAnimationDelay)
            Loop
        End Sub

        Private Sub ridimensionaForm(ByVal form As Form, ByVal delta As Integer)
            If Orizzontale Then
                ' Changing Height or Width keeps the form's top-left corner where it is.
                form.Height += delta
            Else
                form.Width += delta
            End If
        End Sub

#End Region

#Region " Mouse e disegno "

        Private Function rettangoloManiglia() As Rectangle
            If Orizzontale Then
                ' For a control 300 px wide, the grip spans x = 105 to 195 at full height.
                Return New Rectangle((Width - LUNGHEZZA_MANIGLIA) \ 2, 0, LUNGHEZZA_MANIGLIA, Height)
            End If
            Return New Rectangle(0, (Height - LUNGHEZZA_MANIGLIA) \ 2, Width, LUNGHEZZA_MANIGLIA)
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            ' Repaints only when the hover state actually changes, not on every mouse move.
            Dim sopra As Boolean = rettangoloManiglia().Contains(e.Location)
            If sopra <> mSopraManiglia Then
                mSopraManiglia = sopra
                Invalidate()
            End If
            ' The hand cursor shows over the grip and on the whole collapsed splitter, where
            ' dragging is disabled. Elsewhere the split cursor shows and the base class handles
            ' the drag.
            If sopra OrElse mIsCollapsed Then
                Cursor = Cursors.Hand
            Else
                Cursor = If(Orizzontale, Cursors.HSplit, Cursors.VSplit)
                MyBase.OnMouseMove(e)
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            ' Clears the highlight, because no further mouse moves arrive once the pointer has
            ' left.
            mSopraManiglia = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' A collapsed splitter cannot be dragged; the grip toggles it.
            If rettangoloManiglia().Contains(e.Location) OrElse mIsCollapsed Then Return
            ' Only a press outside the grip on an expanded splitter reaches the base Splitter,
            ' which then starts its drag.
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            ' The click event carries no position, so the current cursor position is converted to
            ' client coordinates to test the grip.
            If rettangoloManiglia().Contains(PointToClient(Control.MousePosition)) Then ToggleState()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            ControlPaint.DrawBorder3D(g, ClientRectangle, mBorderStyle3D)
            Dim r As Rectangle = rettangoloManiglia()
            ' The grip is filled with a lighter colour while hovered; otherwise it uses BackColor.
            Using b As New SolidBrush(If(mSopraManiglia, SystemColors.ControlLight, BackColor))
                g.FillRectangle(b, r)
            End Using
            Select Case mVisualStyle
                Case VisualStyles.Lines
                    ' Marks run from 8 to 80 px every 3 px, giving 25 marks inside the 90 px grip.
                    For i As Integer = 8 To LUNGHEZZA_MANIGLIA - 8 Step 3
                        If Orizzontale Then
                            g.DrawLine(SystemPens.ControlDark, r.X + i, r.Y + 1, r.X + i, r.Bottom - 2)
                        Else
                            g.DrawLine(SystemPens.ControlDark, r.X + 1, r.Y + i, r.Right - 2, r.Y + i)
                        End If
                    Next
                Case Else
                    ' Dots along the grip (Mozilla, XP, Win9x, DoubleDots, Office2007).
                    Dim doppio As Boolean = (mVisualStyle = VisualStyles.DoubleDots)
                    For i As Integer = 8 To LUNGHEZZA_MANIGLIA - 8 Step 3
                        If Orizzontale Then
                            ' A 2×2 dot centred across the splitter. With DoubleDots the first row
                            ' moves up by one pixel and a second row is drawn below it, leaving a
                            ' one-pixel gap between the rows.
                            g.FillRectangle(SystemBrushes.ControlDarkDark, r.X + i, r.Y + r.Height \ 2 - If(doppio, 2, 1), 2, 2)
                            If doppio Then g.FillRectangle(SystemBrushes.ControlDarkDark, r.X + i, r.Y + r.Height \ 2 + 1, 2, 2)
                        Else
                            g.FillRectangle(SystemBrushes.ControlDarkDark, r.X + r.Width \ 2 - If(doppio, 2, 1), r.Y + i, 2, 2)
                            If doppio Then g.FillRectangle(SystemBrushes.ControlDarkDark, r.X + r.Width \ 2 + 1, r.Y + i, 2, 2)
                        End If
                    Next
            End Select
        End Sub

#End Region

    End Class

End Namespace
