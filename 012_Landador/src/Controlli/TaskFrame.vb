Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Riquadro ripiegabile di una TaskPane: un'intestazione con Text e, sotto, i controlli
    ''' contenuti. Un clic sull'intestazione (o IsExpanded) lo apre e lo chiude.
    ''' </summary>
    Public Class TaskFrame
        Inherits Panel

#Region " Campi "

        ''' <summary>
        ''' Frames start expanded; mAltezzaEspansa holds the height saved at the last collapse and
        ''' restored on expand.
        ''' </summary>
        Private mIsExpanded As Boolean = True
        Private mAltezzaEspansa As Integer

#End Region

#Region " Costruttore "

        Public Sub New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw, True)
            ' Top padding equal to the header height keeps docked children below the header; it
            ' uses the Font at construction time.
            Padding = New Padding(0, AltezzaIntestazione, 0, 0)
        End Sub

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' These attributes show Text in the Properties window and have the designer save it.
        ''' </summary>
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property AltezzaIntestazione() As Integer
            Get
                ' Header band height: a 13 px font gives 21 px.
                Return Font.Height + 8
            End Get
        End Property

        <DefaultValue(True), Category("Appearance")>
        Public Property IsExpanded() As Boolean
            Get
                Return mIsExpanded
            End Get
            Set(ByVal value As Boolean)
                ' Setting the same value does nothing, so the saved height is never overwritten
                ' with the collapsed one.
                If value = mIsExpanded Then Return
                If Not value Then mAltezzaEspansa = Height
                mIsExpanded = value
                ' A frame 150 px tall with a 21 px header collapses to 21 and expands back to 150;
                ' the Max keeps it at least as tall as the header.
                Height = If(value, Math.Max(mAltezzaEspansa, AltezzaIntestazione), AltezzaIntestazione)
                ' Asks the parent, such as a TaskPane, to restack its frames under the new height.
                If Parent IsNot Nothing Then Parent.PerformLayout()
                Invalidate()
            End Set
        End Property

#End Region

#Region " Interazione e disegno "

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            ' Only clicks inside the header band toggle; clicks on the content area do not.
            If e.Y < AltezzaIntestazione Then IsExpanded = Not IsExpanded
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As New Rectangle(0, 0, Width, AltezzaIntestazione)
            Using b As New Drawing2D.LinearGradientBrush(r, SystemColors.ActiveCaption, SystemColors.GradientActiveCaption, Drawing2D.LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(b, r)
            End Using
            Using f As New Font(Font, FontStyle.Bold)
                ' The caption box ends 28 px before the right edge, leaving room for the chevron.
                TextRenderer.DrawText(e.Graphics, Text, f, New Rectangle(6, 0, Width - 28, r.Height), SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Using
            ' Chevron: up when expanded, down when collapsed.
            Dim cx As Integer = Width - 14
            Dim cy As Integer = r.Height \ 2
            ' The chevron is 8 px wide and 4 px tall, centred 14 px from the right edge and
            ' halfway down the header.
            Dim punti As Point() = If(mIsExpanded,
                New Point() {New Point(cx - 4, cy + 2), New Point(cx, cy - 2), New Point(cx + 4, cy + 2)},
                New Point() {New Point(cx - 4, cy - 2), New Point(cx, cy + 2), New Point(cx + 4, cy - 2)})
            Using p As New Pen(SystemColors.ActiveCaptionText, 2)
                e.Graphics.DrawLines(p, punti)
            End Using
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Contenitore che impila le TaskFrame dall'alto in basso, alla sua larghezza, con un margine
    ''' fra l'una e l'altra.
    ''' </summary>
    Public Class TaskPane
        Inherits Panel

        ''' <summary>
        ''' Gap between frames and between the frames and the pane's edges.
        ''' </summary>
        Private Const MARGINE As Integer = 8

        Private mCornerStyle As TaskFrameCornerStyle = TaskFrameCornerStyle.SystemDefault

        Public Sub New()
            ' AutoScroll lets a stack taller than the pane be scrolled.
            AutoScroll = True
        End Sub

        <DefaultValue(GetType(TaskFrameCornerStyle), "SystemDefault"), Category("Appearance")>
        Public Property CornerStyle() As TaskFrameCornerStyle
            Get
                Return mCornerStyle
            End Get
            Set(ByVal value As TaskFrameCornerStyle)
                mCornerStyle = value
                ' Invalidate(True) repaints the contained frames as well as the pane.
                Invalidate(True)
            End Set
        End Property

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            ' AutoScrollPosition.Y is zero or negative, so scrolling shifts every frame up:
            ' scrolled by 40 px, the first frame sits at -32.
            Dim y As Integer = MARGINE + AutoScrollPosition.Y
            For Each c As Control In Controls
                ' Hidden frames take no space in the stack.
                If Not c.Visible Then Continue For
                ' Frames are stacked in Controls order, each at its own height, so a collapsed
                ' frame takes only its header; the width never drops below 10 px.
                c.SetBounds(MARGINE, y, Math.Max(10, ClientSize.Width - 2 * MARGINE), c.Height)
                y += c.Height + MARGINE
            Next
        End Sub

    End Class

End Namespace
