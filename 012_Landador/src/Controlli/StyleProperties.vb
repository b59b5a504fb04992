' Holds the appearance settings of one control and paints them: shape, antialiasing, corner
' rounding, 3D border type, a gradient border and a blended background. Every setter invalidates
' the owning control so it repaints with the new value. Gradient3DBorder and Blend are created
' once for the same control and exposed read-only, with content serialization. PaintBackground
' fills the client area with the blend when it is enabled. Paint sets the smoothing mode, clips
' the control's Region to the shape, draws the 3D border and then the gradient border inside it,
' shrinking the working rectangle after each layer.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Drawing
Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Shown as an expandable entry in the property grid; ToString returns an empty string, so the
    ''' collapsed entry carries no text.
    ''' </summary>
    <TypeConverter(GetType(ExpandableObjectConverter))> _
    Public Class StyleProperties

#Region "Private member"

        ' controllo associato ai properties
        Private mControl As Control

        ' forma
        Private mShape As Shapes

        ' qualità di disegno
        Private mAntiAlias As Boolean

        ' raggio dell'angolo dell'eventuale Rettangolo arrotondato
        Private mRounding As Integer

        ' stile del bordo 3D
        Private mBorder3DType As Border3DTypes

        'bordi
        Private mGradient3DBorder As Gradient3DBorder

        ' riempimento sfumato dello sfondo
        Private mBlend As BlendFill

#End Region

#Region "Constructor"

        Friend Sub New(ByVal ctl As Control)
            mControl = ctl
            ' Antialiasing starts on, matching its DefaultValue(True) attribute.
            mAntiAlias = True
            mGradient3DBorder = New Gradient3DBorder(ctl)
            mBlend = New BlendFill(ctl)
        End Sub

#End Region

#Region "Public property"

        <Description("Imposta la forma del pannello.")> _
        <DefaultValue(GetType(Shapes), "Rectangle")> _
        Public Property Shape() As Shapes
            Get
                Return mShape
            End Get
            Set(ByVal Value As Shapes)
                mShape = Value
                mControl.Invalidate()
            End Set
        End Property

        <Description("Modalità di disegno.")> _
        <DefaultValue(True)> _
        <Browsable(True)> _
        Public Property AntiAlias() As Boolean
            Get
                Return mAntiAlias
            End Get
            Set(ByVal Value As Boolean)
                mAntiAlias = Value
                mControl.Invalidate()
            End Set
        End Property

        <Description("Raggio del Rettangolo arrotondato.")> _
         <DefaultValue(0)> _
        Public Property Rounding() As Integer
            Get
                ' The getter clamps as well, because the control's size or the border width may
                ' have changed since the value was set.
                CheckRounding()
                Return mRounding
            End Get
            Set(ByVal Value As Integer)
                mRounding = Value
                CheckRounding()
                mControl.Invalidate()
            End Set
        End Property

#Region "Private member"

        ' assicura che il raggio sia non minore di 0 e compatibile
        ' con la grandezza del pannello
        Private Sub CheckRounding()
            ' Half the shorter side is the largest usable radius, e.g. a 100x40 control gives 20.
            Dim shortSide As Integer = Math.Min(mControl.Width, mControl.Height) \ 2
            ' While a gradient border is shown, the radius is at least its width, e.g. width 5
            ' raises a rounding of 2 to 5. The size cap below runs afterwards, so on a small
            ' control it wins.
            If mGradient3DBorder.Style <> Gradient3DBorderStyle.None AndAlso mRounding < mGradient3DBorder.Width Then
                mRounding = mGradient3DBorder.Width
            End If

            If mRounding > shortSide Then
                mRounding = shortSide
            End If
            ' Covers the case where the border width or half the size is itself negative.
            If mRounding < 0 Then
                mRounding = 0
            End If
        End Sub

#End Region

        <DefaultValue(GetType(Border3DTypes), "None")> _
        <Description("Imposta il tipo di bordo 3D.")> _
        Public Property Border3DType() As Border3DTypes
            Get
                Return mBorder3DType
            End Get
            Set(ByVal Value As Border3DTypes)
                mBorder3DType = Value
                mControl.Invalidate()
            End Set
        End Property

        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        <Description("Imposta il bordo gradiente 3D.")> _
        Public ReadOnly Property Gradient3DBorder() As Gradient3DBorder
            Get
                Return mGradient3DBorder
            End Get
        End Property

        ''' <summary>
        ''' Sfondo sfumato, disegnato quando Blend.Enabled è True.
        ''' </summary>
        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        <Description("Imposta lo sfondo sfumato.")> _
        Public ReadOnly Property Blend() As BlendFill
            Get
                Return mBlend
            End Get
        End Property

#End Region

#Region "Private member"

        ' ottiene la region per il disegno dei bordi
        Private Function GetRegion(ByVal rc As Rectangle) As Region
            Dim region As Region

            ' Nothing for Rectangle means no clipping; assigning it to the control's Region
            ' removes any earlier clip.
            Select Case mShape
                Case Shapes.Rectangle
                    Return Nothing

                Case Shapes.Ellipse
                    Dim path As New GraphicsPath

                    path.AddEllipse(rc)
                    region = New Region(path)
                    path.Dispose()

                    Return region

                Case Shapes.RoundedRectangle
                    ' The radius is Rounding + 1, the same value Paint uses as roundingThickness
                    ' for this shape.
                    Dim path As GraphicsPath = BorderPainter.CreateRoundedRectanglePath(rc, mRounding + 1)
                    region = New Region(path)
                    path.Dispose()

                    Return region
                Case Else
                    Return Nothing
            End Select
        End Function

#End Region

#Region "Friend member"

        ' disegna lo sfondo sfumato, se abilitato
        Friend Sub PaintBackground(ByVal e As PaintEventArgs)
            ' With the blend disabled, nothing is painted here.
            If mBlend.Enabled Then mBlend.Fill(e.Graphics, mControl.ClientRectangle)
        End Sub

        Friend Sub Paint(ByVal e As PaintEventArgs)

            If mAntiAlias Then
                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Else
                e.Graphics.SmoothingMode = SmoothingMode.None
            End If

            ' Hands the control's fore and back colors to the 3D border painters.
            Dim colorDetail As New ControlColors(mControl.ForeColor, mControl.BackColor)
            Dim r As Rectangle = mControl.ClientRectangle
            ' Reads Rounding rather than mRounding, so the radius is clamped to the current size
            ' first; e.g. Rounding 4 gives 5.
            Dim roundingThickness As Integer = Rounding + 1

            Select Case mShape

                Case Shapes.Rectangle

                    ' Clears the clip left over when the shape was previously an ellipse or
                    ' rounded rectangle.
                    If mControl.Region IsNot Nothing Then
                        mControl.Region = Nothing
                    End If

                    ' A GDI+ outline of a w-wide rectangle covers w + 1 pixels, so shrinking by
                    ' one keeps the right and bottom edges inside the client area.
                    r.Width -= 1
                    r.Height -= 1

                    If mBorder3DType <> Border3DTypes.None Then
                        BorderPainter.DrawRectangleBorder3D(e.Graphics, r, colorDetail, mBorder3DType)
                        ' The 3D border takes two pixels on each side, so later layers move inward
                        ' by 2.
                        r.Inflate(-2, -2)
                    End If

                Case Shapes.RoundedRectangle
                    ' Extends the rectangle one pixel up and left; the right and bottom edges stay
                    ' where they were because the size grows by the same amount.
                    r.X -= 1
                    r.Y -= 1
                    r.Width += 1
                    r.Height += 1

                    mControl.Region = GetRegion(r)

                    ' necessario per i bordi gradient 3D
                    Dim pen As Pen = New Pen(mControl.Parent.BackColor)
                    ' t is the corner arc's bounding box size, twice the radius, e.g. radius 5
                    ' gives 10x10 boxes in each corner.
                    Dim t As Integer = roundingThickness * 2
                    ' Traces the four quarter-circle corners (top-right from 270°, bottom-left
                    ' from 90°, top-left from 180°, bottom-right from 0°) in the parent's
                    ' background color. This relies on the control having a parent.
                    e.Graphics.DrawArc(pen, r.X + r.Width - t, r.Y, t, t, 270, 90)
                    e.Graphics.DrawArc(pen, r.X, r.Y + r.Height - t, t, t, 90, 90)
                    e.Graphics.DrawArc(pen, r.X, r.Y, t, t, 180, 90)
                    e.Graphics.DrawArc(pen, r.X + r.Width - t, r.Y + r.Height - t, t, t, 0, 90)
                    pen.Dispose()

                    ' Steps inside that one-pixel outline, and the radius shrinks by the same
                    ' pixel so the inner curves stay concentric.
                    r.Inflate(-1, -1)

                    roundingThickness -= 1

                    If mBorder3DType <> Border3DTypes.None Then
                        BorderPainter.DrawRoundedBorder3D(e.Graphics, r, roundingThickness, colorDetail, mBorder3DType)
                        r.Inflate(-2, -2)
                        ' The 3D border uses two more pixels, so the radius also drops by 2, e.g.
                        ' 5 becomes 4 after the outline and then 2 here.
                        roundingThickness -= 2
                    End If
                Case Shapes.Ellipse
                    r.X -= 1
                    r.Y -= 1
                    r.Width += 1
                    r.Height += 1

                    ' Clips the control to the ellipse that fits the widened rectangle.
                    mControl.Region = GetRegion(r)

                    ' necessario per i bordi gradient 3D
                    Dim pen As Pen = New Pen(mControl.Parent.BackColor)
                    ' Outlines the ellipse edge in the parent's background color before the inner
                    ' borders are drawn.
                    e.Graphics.DrawEllipse(pen, r)

                    r.Inflate(-1, -1)

                    If mBorder3DType <> Border3DTypes.None Then
                        BorderPainter.DrawEllipseBorder3D(e.Graphics, r, colorDetail, mBorder3DType)
                        ' After this the rectangle has shrunk past every earlier layer, so the
                        ' gradient border drawn next sits inside them, using the gradient color
                        ' with its Dark and LightLight shades.
                        r.Inflate(-2, -2)
                    End If
            End Select

            ' gestione bordo Gradient 3D esterno
            BorderPainter.DrawGradientBorder(e.Graphics, r, mGradient3DBorder.Color, ControlPaint.Dark(mGradient3DBorder.Color), _
                ControlPaint.LightLight(mGradient3DBorder.Color), mGradient3DBorder.Width, _
                mGradient3DBorder.Style, mShape, roundingThickness)
        End Sub


#End Region

        Public Overrides Function ToString() As String
            ' An empty string leaves the collapsed property grid entry blank.
            Return String.Empty
        End Function

    End Class


End Namespace
