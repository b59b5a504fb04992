' Draws an endless progress animation driven by a Windows Forms timer that is created the first
' time the control becomes visible. OnVisibleChanged starts that timer, with a 20 ms interval,
' each time the control is shown and stops it each time it is hidden. Each Tick moves either a
' gradient offset (mPosition) or a block rectangle (mRect.X) forward by Step and invalidates the
' control. OnPaint then reads that same state to draw the frame. In Colors mode a two-colour
' gradient is shifted sideways; in Block mode an image is drawn into mRect.
#Region "Imports"

Imports System.Diagnostics.CodeAnalysis
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing
Imports System.Windows.Forms.Design
Imports Landador.Controlli.Design
Imports System.Drawing.Drawing2D

#End Region

Namespace Controlli
#Region " InfiniteProgress "

    <Serializable(), _
    DefaultProperty("Step"), _
    Designer(GetType(McDesigner)), ToolboxItem(True), DefaultEvent("VisibleChanged")> _
    Public Class InfiniteProgress
        Inherits Control

#Region " Attributes "

        ''' <summary>
        ''' Created once, on the first show, and reused across later hide and show cycles;
        ''' WithEvents routes its Tick to mTimer_Tick.
        ''' </summary>
        Private WithEvents mTimer As Windows.Forms.Timer
        Private mProgressType As ProgressTypes

        Private mFirstColor, mSecondColor As Color
        ''' <summary>
        ''' Horizontal offset of the gradient brush in Colors mode, advanced by Step on each tick
        ''' and reset to 0 at the right edge.
        ''' </summary>
        Private mPosition As Single
        Private mStep As Integer
        Private mBlockWidth As Integer
        ''' <summary>
        ''' Destination rectangle for the block image; only its X is changed by the tick handler,
        ''' which wraps it back to 1.
        ''' </summary>
        Private mRect As Rectangle
        Private mImage As System.Drawing.Image

#End Region

#Region " Properties "

        <DefaultValue(5), _
        Category("Appearance"), Description("Passo.")> _
        Public Property [Step]() As Integer
            Get
                Return Me.mStep
            End Get
            Set(ByVal value As Integer)
                Me.mStep = value
            End Set
        End Property

        <Category("Appearance"), Description("Primo colore."), DefaultValue(GetType(Color), "White")> _
        Public Property FirstColor() As Color
            Get
                Return Me.mFirstColor
            End Get
            Set(ByVal value As Color)
                Me.mFirstColor = value
            End Set
        End Property

        <Category("Appearance"), Description("Secondo colore."), DefaultValue(GetType(Color), "Blue")> _
        Public Property SecondColor() As Color
            Get
                Return Me.mSecondColor
            End Get
            Set(ByVal value As Color)
                Me.mSecondColor = value
            End Set
        End Property

        <Description("Dimensione del blocco."), _
        DefaultValue(40), Category("Appearance")> _
        Public Property BlockWidth() As Integer
            Get
                Return Me.mBlockWidth
            End Get
            Set(ByVal value As Integer)
                Me.mBlockWidth = value
            End Set
        End Property

        <Category("Appearance"), Description("Tipo di Progress Bar."), DefaultValue(GetType(ProgressTypes), "Colors")> _
        Public Property ProgressType() As ProgressTypes
            Get
                Return Me.mProgressType
            End Get
            Set(ByVal value As ProgressTypes)
                Me.mProgressType = value
            End Set
        End Property

        ''' <summary>
        ''' Selects both which state the timer advances and which branch OnPaint draws.
        ''' </summary>
        Public Enum ProgressTypes
            Colors
            Block
        End Enum

#End Region

#Region " Overrides "

        ''' <summary>
        ''' Fires when the control has to be redrawn.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)

            Select Case Me.mProgressType
                Case ProgressTypes.Colors

                    ControlPaint.DrawBorder3D(pe.Graphics, Me.ClientRectangle)

                    ' An angle of 0 makes the colour change only along the horizontal axis, so
                    ' translating the brush on X visibly slides the pattern.
                    Dim brush As LinearGradientBrush = New LinearGradientBrush(Me.Bounds, Me.mFirstColor, Me.mSecondColor, 0, False)

                    With brush
                        ' TileFlipX mirrors each repeated tile, so shifting the gradient past its
                        ' bounds leaves no hard colour seam.
                        .WrapMode = System.Drawing.Drawing2D.WrapMode.TileFlipX
                        ' Appending the translation moves the gradient right by mPosition pixels,
                        ' the value that the tick handler advances.
                        .TranslateTransform(Me.mPosition, 0, System.Drawing.Drawing2D.MatrixOrder.Append)
                    End With

                    ' Fills only inside the one-pixel 3D border drawn above, so the edge stays
                    ' visible.
                    pe.Graphics.FillRectangle(brush, 1, 1, Me.Width - 2, Me.Height - 2)
                    brush.Dispose()

                Case ProgressTypes.Block

                    If Not Me.mImage Is Nothing Then
                        ' Copies a fixed 22 x 7 pixel source region of the image into mRect,
                        ' scaling it to mRect's size.
                        pe.Graphics.DrawImage(Me.mImage, Me.mRect, 0, 0, 22, 7, GraphicsUnit.Pixel)
                    End If

                    ' Drawn after the image, so the border sits on top of any part of the block
                    ' that reaches the edge.
                    ControlPaint.DrawBorder3D(pe.Graphics, Me.ClientRectangle)

            End Select

            MyBase.OnPaint(pe)

        End Sub

        ''' <summary>
        ''' Fires when Visible property changes.
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)

            If Me.Visible AndAlso (Me.mTimer Is Nothing) Then
                Me.mTimer = New Windows.Forms.Timer
                Me.mTimer.Interval = 20
            End If

            If Me.Visible Then
                Me.mTimer.Start()
            Else
                ' The null check covers a control hidden before it was ever shown, when no timer
                ' exists yet.
                If (Me.mTimer IsNot Nothing) Then Me.mTimer.Stop()
            End If

            MyBase.OnVisibleChanged(e)

        End Sub

#End Region

#Region " Private Methods "

        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick

            Select Case Me.mProgressType

                Case ProgressTypes.Colors

                    ' With Width 100 and Step 5, the limit is 93, so the offset runs 0, 5, ..., 95
                    ' and then returns to 0.
                    If Me.mPosition <= (Me.Width - mStep - 2) Then
                        Me.mPosition += mStep
                        Me.Invalidate()
                    Else
                        ' The reset does not invalidate, so the previous frame stays on screen
                        ' until the next tick repaints at offset Step.
                        Me.mPosition = 0
                    End If

                Case ProgressTypes.Block

                    If Not Me.mImage Is Nothing Then
                        ' With Width 100 and Step 5, X runs 1, 6, ..., 96; the next step would
                        ' give 101, so X returns to 1.
                        If (Me.mRect.X + Me.mStep) <= (Me.Width) Then
                            Me.mRect.X += Me.mStep
                        Else
                            Me.mRect.X = 1
                        End If
                    Else
                        ' Without an image, Block mode neither moves nor repaints anything.
                        Return
                    End If

                    Me.Invalidate()

            End Select

        End Sub

#End Region

    End Class

#End Region

End Namespace
