' Extends the Windows Forms Label with a gradient background, a flat or 3D border and optional
' vertical text. Every appearance setter stores its value and calls Invalidate, and OnResize
' invalidates too, so any change triggers a full redraw. OnPaintBackground paints the gradient
' first, or the base background when either colour is Transparent. It then paints the background
' of the lazily created Style object, and finally the border. OnPaint then draws the text, rotated
' 270 degrees when Vertical is set, and lets Style paint last.
#Region " Imports "

Imports System.Diagnostics.CodeAnalysis
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing
Imports System.Windows.Forms.Design
Imports Landador.Controlli.Design
Imports System.Drawing.Drawing2D
#End Region

Namespace Controlli

#Region " LabelEx "

	''' <summary>
	''' <para>Introduces GradientStyle on Labels</para>
	''' <para>Introduce gradientstyle nelle Label</para>
	''' </summary>
	<Designer(GetType(McControlDesigner(Of McDesignerActionList)))> _
	Public Class LabelEx
		Inherits Label

#Region " Attributes "

		''' <summary>
		''' Both gradient colours default to Control, so the background starts out uniform; setting
		''' either to Transparent switches OnPaintBackground to the base Label painting.
		''' </summary>
		Protected mGradientColorOne As Color = SystemColors.Control
		Protected mGradientColorTwo As Color = SystemColors.Control
		Protected mLgm As LinearGradientMode = LinearGradientMode.ForwardDiagonal
		''' <summary>
		''' Flat selects the ControlPaint.DrawBorder path, which uses mBorderColor and mBStyle; any
		''' other value draws a 3D border that ignores both of those fields.
		''' </summary>
		Protected mB3dstyle As Border3DStyle = Border3DStyle.Flat
		Protected mBStyle As ButtonBorderStyle = ButtonBorderStyle.None
		Protected mBorderColor As Color = SystemColors.Control
        Protected mVertical As Boolean = False
        ''' <summary>
        ''' Created on the first read of Style and then kept for the life of the control.
        ''' </summary>
        Private mStyle As StyleProperties

#End Region

#Region " Constructors "

		Public Sub New()

			' Sets the base FlatStyle once; the read-only FlatStyle below hides its setter from
			' callers typed as LabelEx.
			MyBase.FlatStyle = Windows.Forms.FlatStyle.Standard

		End Sub

#End Region

#Region " Properties "

		''' <summary>
		''' The BorderColor.
		''' </summary>
		<Category("Appearance"), Description("Il colore del bordo."), DefaultValue(GetType(Color), "Control")> _
		Public Property BorderColor() As Color
			Get
				Return Me.mBorderColor
			End Get
			Set(ByVal value As Color)
				Me.mBorderColor = value
				Me.Invalidate()
			End Set
		End Property

		''' <summary>
		''' The first gradient color.
		''' <para>Il primo colore del gradiente.</para>
		''' </summary>
		<Category("Appearance"), Description("The first gradient color."), DefaultValue(GetType(Color), "Control")> _
		Public Property GradientColorOne() As Color
			Get
				Return mGradientColorOne
			End Get
			Set(ByVal value As Color)
				mGradientColorOne = value
				Me.Invalidate()
			End Set
		End Property

		''' <summary>
		''' The second gradient color.
		''' <para>Il secondo colore del gradiente.</para>
		''' </summary>
		<Category("Appearance"), DefaultValue(GetType(Color), "Control"), Description("The second gradient color.")> _
		Public Property GradientColorTwo() As Color
			Get
				Return mGradientColorTwo
			End Get
			Set(ByVal value As Color)
				mGradientColorTwo = value
				Me.Invalidate()
			End Set
		End Property

		''' <summary>
		''' Sets the gradientMode.
		''' <para>Imposta l'orientamento del gradiente.</para>
		''' </summary>
		<Description("Gradient Mode"), DefaultValue(GetType(LinearGradientMode), "ForwardDiagonal"), Category("Appearance")> _
		Public Property GradientMode() As LinearGradientMode
			Get
				Return mLgm
			End Get
			Set(ByVal value As LinearGradientMode)
				mLgm = value
				Me.Invalidate()
			End Set
		End Property


		''' <summary>
		''' Defines the 3D border style.
		''' <para>Imposta lo stile 3D del bordo.</para>
		''' </summary>
		<DefaultValue(GetType(Border3DStyle), "Flat"), Description("BorderStyle 3D"), Category("Appearance")> _
		Public Property BorderStyle3D() As Border3DStyle
			Get
				Return mB3dstyle
			End Get
			Set(ByVal value As Border3DStyle)
				mB3dstyle = value
				Me.Invalidate()
			End Set
		End Property

		''' <summary>
		''' Sets the BorderStyle.
		''' <para>Imposta lo stile del bordo</para>
		''' </summary>
		<Category("Appearance"), DefaultValue(GetType(ButtonBorderStyle), "None"), Description("BorderStyle")> _
		Public Shadows Property BorderStyle() As ButtonBorderStyle
			Get
				Return mBStyle
			End Get
			Set(ByVal value As ButtonBorderStyle)
				mBStyle = value
				Me.Invalidate()
			End Set
		End Property

		''' <summary>
		''' NU
		''' </summary>
		<EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), Browsable(False)> _
		Public Overloads ReadOnly Property BackColor() As Color
			Get
				' Nothing for the Color structure is the empty colour; the background comes from
				' the gradient colours instead.
				Return Nothing
			End Get
		End Property

		''' <summary>
		''' NU
		''' </summary>
		<Browsable(False), EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overloads ReadOnly Property FlatStyle() As FlatStyle
			Get
				Return MyBase.FlatStyle
			End Get
		End Property
        ''' <summary>
        ''' Sets the orientation 
        ''' </summary>
        <Description("Orientamento della label"), DefaultValue(False), Category("Appearance")> _
        Public Property Vertical() As Boolean
            Get
                Return mVertical
            End Get
            Set(ByVal value As Boolean)
                mVertical = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Bordo 3D (Border3DType) e sfondo sfumato (Blend) come nei PanelEx.
        ''' </summary>
        <Category("Appearance"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Browsable(True)> _
        Public ReadOnly Property Style() As StyleProperties
            Get
                If mStyle Is Nothing Then
                    ' The label passes itself, so Style can paint for this control from both paint
                    ' overrides.
                    mStyle = New StyleProperties(Me)
                End If
                Return mStyle
            End Get
        End Property

#End Region

#Region " Overrides "
        ''' <summary>
        ''' Handles the painting of the background control
        ''' </summary>
        Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rect As Rectangle = Me.ClientRectangle
            ' Either colour being Transparent turns off the gradient completely, even when the
            ' other colour is opaque.
            If mGradientColorOne.Equals(Color.Transparent) OrElse mGradientColorTwo.Equals(Color.Transparent) Then
                MyBase.OnPaintBackground(e)
            Else
                'background
                Dim b As LinearGradientBrush = New LinearGradientBrush(rect, mGradientColorOne, mGradientColorTwo, mLgm)
                g.FillRectangle(b, rect)
                b.Dispose()
            End If
            ' Style's background goes between the gradient and the border, so the border stays on
            ' top of both.
            Style.PaintBackground(e)
            'border
            If mB3dstyle = Border3DStyle.Flat Then
                ControlPaint.DrawBorder(g, rect, mBorderColor, mBStyle)
            Else
                ControlPaint.DrawBorder3D(g, rect, mB3dstyle)
            End If

        End Sub

        ''' <summary>
        ''' Handles the painting of the control
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

            If mVertical Then
                Dim myBrush As New SolidBrush(MyBase.ForeColor)
                Dim mX As Single
                Dim mY As Single
                ' Measures the unrotated text; after the 270-degree rotation its Width runs up the
                ' control and its Height across it, which is why X offsets use Height and Y
                ' offsets use Width.
                Dim mySize As Size = TextRenderer.MeasureText(e.Graphics, Me.Text, Me.Font)
                Select Case TextAlign
                    Case ContentAlignment.TopLeft
                        mX = 0
                        ' Rotated text extends upward from its origin, so top alignment moves the
                        ' origin down by the text length to keep it inside.
                        mY = mySize.Width
                    Case ContentAlignment.TopCenter
                        ' Centres the text thickness across the width; with Width 30 and a text
                        ' Height of 13, X is (30 - 13 - 1) / 2 = 8.
                        mX = (Me.Width - mySize.Height - 1) / 2
                        mY = mySize.Width
                    Case ContentAlignment.TopRight
                        mX = Me.Width - mySize.Height - 1
                        mY = mySize.Width
                    Case ContentAlignment.MiddleLeft
                        mX = 0
                        ' Centres the text length vertically; with Height 100 and a text Width of
                        ' 40, Y is (100 + 40 - 1) / 2 = 69.5, so the text spans from about 69.5 up
                        ' to 29.5.
                        mY = (Me.Height + mySize.Width - 1) / 2
                    Case ContentAlignment.MiddleCenter
                        mX = (Me.Width - mySize.Height - 1) / 2
                        mY = (Me.Height + mySize.Width - 1) / 2
                    Case ContentAlignment.MiddleRight
                        mX = Me.Width - mySize.Height - 1
                        mY = (Me.Height + mySize.Width - 1) / 2
                    Case ContentAlignment.BottomLeft
                        mX = 0
                        ' Bottom alignment starts the text at the lower edge and lets it run
                        ' upward.
                        mY = Me.Height
                    Case ContentAlignment.BottomCenter
                        mX = (Me.Width - mySize.Height - 1) / 2
                        mY = Me.Height
                    Case ContentAlignment.BottomRight
                        mX = Me.Width - mySize.Height - 1
                        mY = Me.Height
                End Select
                ' Translating first and then rotating makes the point (0, 0) below map to (mX,
                ' mY), with text running up the control.
                e.Graphics.TranslateTransform(mX, mY)
                e.Graphics.RotateTransform(270)
                ' TextAlign only picks the origin computed above; the text itself is always drawn
                ' from that single point.
                TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, New Point(0, 0), MyBase.ForeColor)
                myBrush.Dispose()

            Else
                ' Without Vertical, the base Label draws the text with its normal alignment.
                MyBase.OnPaint(e)
            End If
            ' Runs in both branches, after the text, so whatever Style draws sits above the label
            ' text.
            Style.Paint(e)

        End Sub

		''' <summary>
		''' Handles the resizing of the control.
		''' </summary>
		Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

			MyBase.OnResize(e)
			' The gradient rectangle and the vertical text origin both depend on the size, so the
			' whole label is repainted on every resize.
			Me.Invalidate()

		End Sub

#End Region

	End Class

#End Region

End Namespace
