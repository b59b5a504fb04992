Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Controlli

    ''' <summary>
    ''' Riempimento sfumato da StartColor a FinishColor secondo Style. È usato dai BlendPanel e dalla
    ''' proprietà Blend di StyleProperties (PanelEx, LabelEx), dove disegna solo se Enabled.
    ''' </summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class BlendFill

#Region " Campi "

        Private mStyle As BlendStyle = BlendStyle.Vertical
        Private mStartColor As Color = SystemColors.Control
        Private mFinishColor As Color = SystemColors.Control
        ''' <summary>
        ''' False for the parameterless and owner constructors. Only the three-argument constructor
        ''' creates an active fill.
        ''' </summary>
        Private mEnabled As Boolean
        ''' <summary>
        ''' Control repainted whenever a property changes. The public constructors leave it Nothing,
        ''' so the user of such a fill must invalidate on their own.
        ''' </summary>
        Private mOwner As Control

#End Region

#Region " Costruttori "

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Riempimento attivo con lo stile e i colori dati.
        ''' </summary>
        Public Sub New(ByVal style As BlendStyle, ByVal startColor As Color, ByVal finishColor As Color)
            mStyle = style
            mStartColor = startColor
            mFinishColor = finishColor
            mEnabled = True
        End Sub

        ''' <summary>
        ''' Used by the owning control so that later edits in the property grid repaint it at once.
        ''' </summary>
        Friend Sub New(ByVal owner As Control)
            mOwner = owner
        End Sub

#End Region

#Region " Proprietà "

        <DefaultValue(False), Description("Abilita il riempimento sfumato.")>
        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                ridisegna()
            End Set
        End Property

        <DefaultValue(GetType(BlendStyle), "Vertical"), Description("Direzione della sfumatura.")>
        Public Property Style() As BlendStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As BlendStyle)
                mStyle = value
                ridisegna()
            End Set
        End Property

        <Description("Colore iniziale.")>
        Public Property StartColor() As Color
            Get
                Return mStartColor
            End Get
            Set(ByVal value As Color)
                mStartColor = value
                ridisegna()
            End Set
        End Property

        <Description("Colore finale.")>
        Public Property FinishColor() As Color
            Get
                Return mFinishColor
            End Get
            Set(ByVal value As Color)
                mFinishColor = value
                ridisegna()
            End Set
        End Property

#End Region

#Region " Disegno "

        ''' <summary>
        ''' Every property setter calls this after storing the value, so the owner shows the change
        ''' without an explicit Invalidate.
        ''' </summary>
        Private Sub ridisegna()
            If mOwner IsNot Nothing Then mOwner.Invalidate()
        End Sub

        ''' <summary>
        ''' Riempie r con la sfumatura.
        ''' </summary>
        Public Sub Fill(ByVal g As Graphics, ByVal r As Rectangle)
            ' A gradient brush cannot be built on an empty rectangle, so a zero-sized area draws
            ' nothing.
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim modo As LinearGradientMode
            Select Case mStyle
                Case BlendStyle.Horizontal
                    modo = LinearGradientMode.Horizontal
                Case BlendStyle.ForwardDiagonal
                    modo = LinearGradientMode.ForwardDiagonal
                Case BlendStyle.BackwardDiagonal
                    modo = LinearGradientMode.BackwardDiagonal
                ' Vertical, Vertical_Symmetric, ToStatusBar and any other value use a
                ' top-to-bottom gradient; the two special styles then reshape it below.
                Case Else
                    modo = LinearGradientMode.Vertical
            End Select
            Using b As New LinearGradientBrush(r, mStartColor, mFinishColor, modo)
                Select Case mStyle
                    Case BlendStyle.Vertical_Symmetric
                        ' Triangular blend: StartColor at both edges and FinishColor at the
                        ' middle, so the fill is mirrored around its centre.
                        b.SetBlendTriangularShape(0.5F)
                    Case BlendStyle.ToStatusBar
                        ' The colour stays near StartColor for most of the height, then moves
                        ' quickly to FinishColor. At 70% of the height it is only 15% of the way,
                        ' and it reaches FinishColor only at the bottom.
                        Dim bl As New Blend(3)
                        bl.Positions = New Single() {0.0F, 0.7F, 1.0F}
                        bl.Factors = New Single() {0.0F, 0.15F, 1.0F}
                        b.Blend = bl
                End Select
                g.FillRectangle(b, r)
            End Using
        End Sub

        Public Overrides Function ToString() As String
            ' An empty text keeps the property grid from showing the type name next to the
            ' expandable Blend entry.
            Return String.Empty
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Pannello con lo sfondo sfumato di Blend (Nothing = sfondo normale).
    ''' </summary>
    Public Class BlendPanel
        Inherits Panel

        ''' <summary>
        ''' When Nothing, or when its Enabled is False, the panel paints its ordinary background.
        ''' </summary>
        Private mBlend As BlendFill

        Public Sub New()
            ' Double buffering and repainting on resize keep the gradient stretched over the new
            ' size without flicker.
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            ' Applies the styles just set to the control that already exists.
            UpdateStyles()
        End Sub

        ''' <summary>
        ''' Neither shown nor serialized by the designer, so Blend must be assigned in code.
        ''' </summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)>
        Public Property Blend() As BlendFill
            Get
                Return mBlend
            End Get
            Set(ByVal value As BlendFill)
                mBlend = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If mBlend Is Nothing OrElse Not mBlend.Enabled Then
                MyBase.OnPaintBackground(e)
            Else
                ' The gradient replaces BackColor over the whole client area. Children still paint
                ' over it.
                mBlend.Fill(e.Graphics, ClientRectangle)
            End If
        End Sub

    End Class

End Namespace
