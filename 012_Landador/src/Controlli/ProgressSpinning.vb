Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Controlli

    ''' <summary>
    ''' Indicatore di attività circolare: un anello di segmenti in cui il segmento attivo gira. I
    ''' TransistionSegment segmenti che lo seguono sfumano verso il colore di sfondo.
    ''' </summary>
    Public Class ProgressSpinning
        Inherits Control

#Region " Costanti "

        ''' <summary>
        ''' Segments in the ring; also the modulus of the rotation and the upper bound for
        ''' TransistionSegment.
        ''' </summary>
        Private Const NUMERO_SEGMENTI As Integer = 12

#End Region

#Region " Campi "

        ''' <summary>
        ''' 80 ms per tick gives 12.5 steps a second, one full turn in about 0.96 s; WithEvents lets
        ''' mTimer_Tick handle Tick.
        ''' </summary>
        Private WithEvents mTimer As New Timer With {.Interval = 80}
        ''' <summary>
        ''' Index 0 to 11 of the segment drawn in full ForeColor; only mTimer_Tick changes it.
        ''' </summary>
        Private mSegmentoAttivo As Integer
        ''' <summary>
        ''' Default of 5 fading segments, matching the DefaultValue attribute.
        ''' </summary>
        Private mTransistionSegment As Integer = 5
        Private mBehindTransistionSegmentIsActive As Boolean

#End Region

#Region " Costruttore "

        Public Sub New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            ForeColor = Color.SteelBlue
            Size = New Size(24, 24)
        End Sub

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' True: il segmento attivo avanza da solo (circa 12 passi al secondo).
        ''' </summary>
        <DefaultValue(False), Category("Behavior")>
        Public Property AutoIncrement() As Boolean
            Get
                ' AutoIncrement has no field of its own: the timer's Enabled flag is the state.
                Return mTimer.Enabled
            End Get
            Set(ByVal value As Boolean)
                mTimer.Enabled = value
            End Set
        End Property

        ''' <summary>
        ''' Numero di segmenti, dietro quello attivo, disegnati con colore sfumato.
        ''' </summary>
        <DefaultValue(5), Category("Appearance")>
        Public Property TransistionSegment() As Integer
            Get
                Return mTransistionSegment
            End Get
            Set(ByVal value As Integer)
                ' Clamped to 0..11: 20 becomes 11 and -3 becomes 0, so at most every segment
                ' except the active one fades.
                mTransistionSegment = Math.Max(0, Math.Min(NUMERO_SEGMENTI - 1, value))
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' True: i segmenti oltre la sfumatura restano del colore attivo; False: del colore
        ''' inattivo.
        ''' </summary>
        <DefaultValue(False), Category("Appearance")>
        Public Property BehindTransistionSegmentIsActive() As Boolean
            Get
                Return mBehindTransistionSegmentIsActive
            End Get
            Set(ByVal value As Boolean)
                mBehindTransistionSegmentIsActive = value
                Invalidate()
            End Set
        End Property

#End Region

#Region " Disegno "

        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
            ' Steps from 11 back to 0; since the angle grows with the index, the active segment
            ' moves clockwise on screen.
            mSegmentoAttivo = (mSegmentoAttivo + 1) Mod NUMERO_SEGMENTI
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            ' The smaller side sets the ring size, so a non-square control still holds a round
            ' ring; below 4 px nothing is drawn.
            Dim lato As Single = Math.Min(ClientSize.Width, ClientSize.Height)
            If lato < 4 Then Return
            Dim centro As New PointF(ClientSize.Width / 2.0F, ClientSize.Height / 2.0F)
            ' The outer radius sits 1 px inside half the side and the inner one is half of that: a
            ' 24 px control gives 11 and 5.5, so segments fill the outer half of the ring.
            Dim rEsterno As Single = lato / 2.0F - 1
            Dim rInterno As Single = rEsterno * 0.5F
            Dim inattivo As Color = Color.FromArgb(60, ForeColor)
            ' The pen is a tenth of the side, at least 1.5 px (2.4 px at 24 px); its black colour
            ' is replaced for every segment.
            Using p As New Pen(Color.Black, Math.Max(1.5F, lato / 10.0F))
                p.StartCap = LineCap.Round
                p.EndCap = LineCap.Round
                For i As Integer = 0 To NUMERO_SEGMENTI - 1
                    ' Distance behind the active segment, in steps of rotation.
                    Dim dietro As Integer = (mSegmentoAttivo - i + NUMERO_SEGMENTI) Mod NUMERO_SEGMENTI
                    Dim c As Color
                    ' dietro adds NUMERO_SEGMENTI before Mod because VB's Mod keeps the sign of a
                    ' negative dividend: with the active segment at 2, segment 5 is (2-5+12) Mod
                    ' 12 = 9 steps behind.
                    If dietro = 0 Then
                        c = ForeColor
                    ElseIf dietro <= mTransistionSegment Then
                        ' Alpha falls linearly from 255 toward the inactive 60 but never reaches
                        ' it, since the divisor is TransistionSegment + 1: with 5, one step behind
                        ' is 255 - CInt(32.5) = 223 and five behind is 255 - CInt(162.5) = 93.
                        Dim alfa As Integer = 255 - CInt((255 - inattivo.A) * dietro / (mTransistionSegment + 1))
                        c = Color.FromArgb(alfa, ForeColor)
                    ElseIf mBehindTransistionSegmentIsActive Then
                        ' Segments past the fade keep full ForeColor.
                        c = ForeColor
                    Else
                        ' Otherwise they get the faint inactive colour.
                        c = inattivo
                    End If
                    p.Color = c
                    ' Each segment is 30 degrees apart; subtracting pi/2 puts segment 0 at the
                    ' top, since screen y grows downward.
                    Dim angolo As Double = 2 * Math.PI * i / NUMERO_SEGMENTI - Math.PI / 2
                    g.DrawLine(p, centro.X + CSng(Math.Cos(angolo) * rInterno), centro.Y + CSng(Math.Sin(angolo) * rInterno),
                               centro.X + CSng(Math.Cos(angolo) * rEsterno), centro.Y + CSng(Math.Sin(angolo) * rEsterno))
                Next
            End Using
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The timer is disposed with the control so no ticks reach it afterwards.
            If disposing Then mTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
