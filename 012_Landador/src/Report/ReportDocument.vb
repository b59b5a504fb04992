Imports System.Drawing.Printing

Namespace Report

    ''' <summary>
    ''' Dati di una pagina del report. Graphics e BodyBounds sono quelli della pagina in stampa; Y è la
    ''' posizione verticale da cui continua il corpo, e le operazioni di stampa la fanno avanzare.
    ''' </summary>
    Public Class ReportPageEventArgs
        Inherits EventArgs

        Private ReadOnly mGraphics As Graphics
        Private mBodyBounds As RectangleF
        Private mY As Single
        Private mHasMorePages As Boolean

        Public Sub New(ByVal g As Graphics, ByVal bodyBounds As RectangleF)
            mGraphics = g
            mBodyBounds = bodyBounds
            mY = bodyBounds.Top
        End Sub

        Public ReadOnly Property Graphics() As Graphics
            Get
                Return mGraphics
            End Get
        End Property

        ''' <summary>
        ''' Area del corpo della pagina (margini meno intestazione e piè di pagina).
        ''' </summary>
        Public Property BodyBounds() As RectangleF
            Get
                Return mBodyBounds
            End Get
            Friend Set(ByVal value As RectangleF)
                mBodyBounds = value
            End Set
        End Property

        Public Property Y() As Single
            Get
                Return mY
            End Get
            Set(ByVal value As Single)
                mY = value
            End Set
        End Property

        ''' <summary>
        ''' Impostato da PrintPageEnd: True se segue un'altra pagina.
        ''' </summary>
        Public Property HasMorePages() As Boolean
            Get
                Return mHasMorePages
            End Get
            Set(ByVal value As Boolean)
                mHasMorePages = value
            End Set
        End Property
    End Class

    Public Delegate Sub ReportPageEventHandler(ByVal sender As Object, ByVal e As ReportPageEventArgs)

    ''' <summary>
    ''' Documento di stampa a pagine con intestazione (Title, SubTitleLeft, SubTitleRight) e piè di
    ''' pagina (FooterLeft e numero di pagina). Il corpo di ogni pagina lo disegna chi gestisce
    ''' PrintPageBodyStart; PrintPageEnd decide se segue un'altra pagina.
    ''' </summary>
    ''' <remarks>
    ''' Ordine degli eventi: ReportBegin; per ogni pagina PrintPageBegin (prima dell'intestazione,
    ''' così i sottotitoli si possono cambiare), PrintPageBodyStart, PrintPageEnd; infine ReportEnd.
    ''' </remarks>
    Public Class ReportDocument
        Inherits PrintDocument

#Region " Campi "

        Private mTitle As String = String.Empty
        Private mSubTitleLeft As String = String.Empty
        Private mSubTitleRight As String = String.Empty
        Private mFooterLeft As String = String.Empty
        Private mFont As Font = New Font("Arial", 10)
        Private mPagina As Integer

#End Region

#Region " Eventi "

        Public Event ReportBegin As ReportPageEventHandler
        Public Event ReportEnd As ReportPageEventHandler
        Public Event PrintPageBegin As ReportPageEventHandler
        Public Event PrintPageBodyStart As ReportPageEventHandler
        Public Event PrintPageEnd As ReportPageEventHandler

#End Region

#Region " Proprietà "

        Public Property Title() As String
            Get
                Return mTitle
            End Get
            Set(ByVal value As String)
                mTitle = If(value, String.Empty)
            End Set
        End Property

        Public Property SubTitleLeft() As String
            Get
                Return mSubTitleLeft
            End Get
            Set(ByVal value As String)
                mSubTitleLeft = If(value, String.Empty)
            End Set
        End Property

        Public Property SubTitleRight() As String
            Get
                Return mSubTitleRight
            End Get
            Set(ByVal value As String)
                mSubTitleRight = If(value, String.Empty)
            End Set
        End Property

        Public Property FooterLeft() As String
            Get
                Return mFooterLeft
            End Get
            Set(ByVal value As String)
                mFooterLeft = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Carattere del corpo; titolo e intestazioni ne derivano.
        ''' </summary>
        Public Property Font() As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                If value IsNot Nothing Then mFont = value
            End Set
        End Property

#End Region

#Region " Stampa "

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            mPagina = 0
            RaiseEvent ReportBegin(Me, New ReportPageEventArgs(Nothing, RectangleF.Empty))
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            mPagina += 1
            Dim g As Graphics = e.Graphics
            Dim area As RectangleF = e.MarginBounds
            Dim args As New ReportPageEventArgs(g, area)
            RaiseEvent PrintPageBegin(Me, args)

            ' Header: title, then the two subtitles on one line, then a rule.
            Using fTitolo As New Font(mFont.FontFamily, mFont.Size * 1.4F, FontStyle.Bold),
                  fSotto As New Font(mFont, FontStyle.Bold)
                Dim y As Single = area.Top
                If mTitle.Length > 0 Then
                    g.DrawString(mTitle, fTitolo, Brushes.Black, New RectangleF(area.Left, y, area.Width, fTitolo.GetHeight(g) * 2), formato(StringAlignment.Near))
                    y += g.MeasureString(mTitle, fTitolo, CInt(area.Width)).Height
                End If
                Dim hSotto As Single = fSotto.GetHeight(g)
                g.DrawString(mSubTitleLeft, fSotto, Brushes.Black, New RectangleF(area.Left, y, area.Width * 0.7F, hSotto), formato(StringAlignment.Near))
                g.DrawString(mSubTitleRight, fSotto, Brushes.Black, New RectangleF(area.Left, y, area.Width, hSotto), formato(StringAlignment.Far))
                y += hSotto + 4
                g.DrawLine(Pens.Black, area.Left, y, area.Right, y)
                y += 6

                ' Footer: rule, FooterLeft and the page number.
                Dim hPiede As Single = mFont.GetHeight(g)
                Dim yPiede As Single = area.Bottom - hPiede
                g.DrawLine(Pens.Black, area.Left, yPiede - 4, area.Right, yPiede - 4)
                g.DrawString(mFooterLeft, mFont, Brushes.Black, New RectangleF(area.Left, yPiede, area.Width * 0.8F, hPiede), formato(StringAlignment.Near))
                g.DrawString(mPagina.ToString(), mFont, Brushes.Black, New RectangleF(area.Left, yPiede, area.Width, hPiede), formato(StringAlignment.Far))

                args.BodyBounds = RectangleF.FromLTRB(area.Left, y, area.Right, yPiede - 8)
                args.Y = y
            End Using

            RaiseEvent PrintPageBodyStart(Me, args)
            RaiseEvent PrintPageEnd(Me, args)
            e.HasMorePages = args.HasMorePages
        End Sub

        Protected Overrides Sub OnEndPrint(ByVal e As PrintEventArgs)
            RaiseEvent ReportEnd(Me, New ReportPageEventArgs(Nothing, RectangleF.Empty))
            MyBase.OnEndPrint(e)
        End Sub

        Friend Shared Function formato(ByVal allineamento As StringAlignment) As StringFormat
            Dim sf As New StringFormat(StringFormatFlags.LineLimit)
            sf.Alignment = allineamento
            sf.Trimming = StringTrimming.EllipsisCharacter
            Return sf
        End Function

#End Region

    End Class

End Namespace
