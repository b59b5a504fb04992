Imports System.Collections.ObjectModel

Namespace Report

    ''' <summary>
    ''' Blocco del report (tabella o testo) che si stampa su una o più pagine: ogni chiamata a Stampa
    ''' disegna quanto entra nella pagina e IsConclusa dice se il blocco è finito.
    ''' </summary>
    Public MustInherit Class OperazStampa

#Region " Campi "

        Private ReadOnly mNuovaPagina As Boolean
        Private ReadOnly mStampaTitolo As Boolean
        Private ReadOnly mSottoTitolo As String
        Private mIsConclusa As Boolean
        Private mTitoloStampato As Boolean

#End Region

#Region " Costruttore "

        ''' <param name="nuovaPagina">Il blocco inizia su una pagina nuova.</param>
        ''' <param name="stampaTitolo">Il titolo viene stampato nel corpo, sopra il blocco.</param>
        ''' <param name="titolo">Titolo; è anche il sottotitolo delle pagine del blocco.</param>
        Protected Sub New(ByVal nuovaPagina As Boolean, ByVal stampaTitolo As Boolean, ByVal titolo As String)
            mNuovaPagina = nuovaPagina
            mStampaTitolo = stampaTitolo
            mSottoTitolo = If(titolo, String.Empty)
        End Sub

#End Region

#Region " Proprietà "

        Public ReadOnly Property NuovaPagina() As Boolean
            Get
                Return mNuovaPagina
            End Get
        End Property

        Public ReadOnly Property SottoTitolo() As String
            Get
                Return mSottoTitolo
            End Get
        End Property

        Public Property IsConclusa() As Boolean
            Get
                Return mIsConclusa
            End Get
            Protected Set(ByVal value As Boolean)
                mIsConclusa = value
            End Set
        End Property

#End Region

#Region " Stampa "

        ''' <summary>
        ''' Disegna il blocco da e.Y in giù, finché c'è spazio nel corpo della pagina, e porta e.Y
        ''' sotto quanto disegnato.
        ''' </summary>
        Public Sub Stampa(ByVal report As ReportDocument, ByVal e As ReportPageEventArgs)
            If Not mTitoloStampato Then
                If mStampaTitolo AndAlso mSottoTitolo.Length > 0 Then
                    Using f As New Font(report.Font, FontStyle.Bold Or FontStyle.Underline)
                        Dim h As Single = f.GetHeight(e.Graphics)
                        ' The title needs room for at least one line of content under it.
                        If e.Y + h * 2 > e.BodyBounds.Bottom AndAlso e.Y > e.BodyBounds.Top Then Return
                        e.Y += h * 0.5F
                        e.Graphics.DrawString(mSottoTitolo, f, Brushes.Black, e.BodyBounds.Left, e.Y)
                        e.Y += h * 1.3F
                    End Using
                End If
                mTitoloStampato = True
            End If
            mIsConclusa = StampaContenuto(report, e)
        End Sub

        ''' <summary>
        ''' Disegna il contenuto che entra nella pagina. Restituisce True quando il blocco è finito.
        ''' </summary>
        Protected MustOverride Function StampaContenuto(ByVal report As ReportDocument, ByVal e As ReportPageEventArgs) As Boolean

#End Region

    End Class

    ''' <summary>
    ''' Elenco ordinato dei blocchi di un report.
    ''' </summary>
    Public Class OperazStampaCollection
        Inherits Collection(Of OperazStampa)
    End Class

    ''' <summary>
    ''' Blocco di testo libero, stampato riga per riga (le righe lunghe vanno a capo).
    ''' </summary>
    Public Class OSTesto
        Inherits OperazStampa

        Private mTesto As String = String.Empty
        Private mRiga As Integer

        Public Sub New(ByVal nuovaPagina As Boolean, ByVal stampaTitolo As Boolean, ByVal titolo As String)
            MyBase.New(nuovaPagina, stampaTitolo, titolo)
        End Sub

        Public Property Testo() As String
            Get
                Return mTesto
            End Get
            Set(ByVal value As String)
                mTesto = If(value, String.Empty)
            End Set
        End Property

        Protected Overrides Function StampaContenuto(ByVal report As ReportDocument, ByVal e As ReportPageEventArgs) As Boolean
            Dim righe As String() = mTesto.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
            Dim g As Graphics = e.Graphics
            Dim larghezza As Single = e.BodyBounds.Width
            Dim hRiga As Single = report.Font.GetHeight(g)
            Do While mRiga < righe.Length
                Dim riga As String = righe(mRiga).TrimEnd(ControlChars.Cr)
                Dim h As Single = Math.Max(hRiga, g.MeasureString(riga, report.Font, CInt(larghezza)).Height)
                ' A line taller than a whole page is printed clipped rather than never.
                If e.Y + h > e.BodyBounds.Bottom AndAlso e.Y > e.BodyBounds.Top Then Return False
                g.DrawString(riga, report.Font, Brushes.Black, New RectangleF(e.BodyBounds.Left, e.Y, larghezza, h))
                e.Y += h
                mRiga += 1
            Loop
            Return True
        End Function
    End Class

End Namespace
