Imports System.Drawing
Imports System.Drawing.Printing
Imports Landador.Report
Imports Xunit

Public Class ReportTests

    ''' <summary>
    ''' Printer stand-in: runs the print loop of PrintDocument.Print (begin, pages while HasMorePages,
    ''' end) and draws every page on a bitmap, since Mono needs an installed printer for Print.
    ''' </summary>
    Private Class ReportSuBitmap
        Inherits ReportDocument

        ''' <summary>
        ''' One bitmap per printed page, added before the page is drawn, so the count includes the
        ''' page in progress.
        ''' </summary>
        Public ReadOnly Pagine As New List(Of Bitmap)

        Public Sub Stampa()
            ' Margins of 70 px on each side of an 850 × 1100 page, giving a box 710 px wide and
            ' 960 px high starting at (70, 70).
            Dim margini As New Rectangle(70, 70, 850 - 140, 1100 - 140)
            ' Calls begin, then pages, then end, in the same order as PrintDocument.Print, so
            ' ReportBegin handlers run before the first page.
            OnBeginPrint(New PrintEventArgs())
            Dim altre As Boolean = True
            ' The cap of 100 pages ends the loop if a handler never sets HasMorePages to False.
            Do While altre AndAlso Pagine.Count < 100
                Dim b As New Bitmap(850, 1100)
                Pagine.Add(b)
                Using g As Graphics = Graphics.FromImage(b)
                    g.Clear(Color.White)
                    g.PageUnit = GraphicsUnit.Pixel
                    ' The page bounds are the whole bitmap, and the margin bounds are the inner
                    ' rectangle.
                    Dim e As New PrintPageEventArgs(g, margini, New Rectangle(0, 0, 850, 1100), New PageSettings())
                    OnPrintPage(e)
                    ' Through HasMorePages, the handlers decide whether another page follows.
                    altre = e.HasMorePages
                End Using
            Loop
            OnEndPrint(New PrintEventArgs())
        End Sub
    End Class

    Public Class Modulo
        Public Property Numero As Integer
        Public Property NomeTipo As String
        Public Property Perc As Double
    End Class

    ''' <summary>
    ''' The print-project flow of ZNET's main form: blocks in a collection, each continued on the
    ''' next page until it is concluded.
    ''' </summary>
    <Fact>
    Public Sub ProjectReport_SpansPagesAndEndsWhenAllBlocksConclude()
        Dim moduli As New List(Of Modulo)
        For i As Integer = 1 To 150
            ' Perc = i / 3, so 150 / 3 = 50, printed with the format "0.00".
            moduli.Add(New Modulo With {.Numero = i, .NomeTipo = "Z-4AI", .Perc = i / 3})
        Next
        Dim operazioni As New OperazStampaCollection
        Dim contatore As Integer = 0
        Dim sottotitoliPagina As New List(Of String)
        Dim fineReport As Boolean

        Dim report As New ReportSuBitmap With {.Title = "Progetto", .FooterLeft = "Data"}

        ' Resetting at begin makes a repeated print start from the first block, with the blocks
        ' built anew.
        AddHandler report.ReportBegin, Sub(s, e)
                                           contatore = 0
                                           operazioni.Clear()
                                           Dim t As New OSTabella(True, False, "Moduli")
                                           t.Colonne.Add("N°", "Numero", 0)
                                           t.Colonne.Add("Tipo", "NomeTipo", 30)
                                           t.Colonne.Add("%", "Perc", 250, "0.00")
                                           t.DataSource = moduli
                                           operazioni.Add(t)
                                           Dim testo As New OSTesto(False, True, "TWS.INI")
                                           ' Forty lines, from "Chiave1=1" to "Chiave40=40",
                                           ' joined with CR LF.
                                           testo.Testo = String.Join(vbCrLf, Enumerable.Range(1, 40).Select(Function(n) "Chiave" & n & "=" & n))
                                           operazioni.Add(testo)
                                           Dim ultimo As New OSTesto(True, False, "PLC.INI")
                                           ultimo.Testo = "[PLC]"
                                           operazioni.Add(ultimo)
                                       End Sub
        AddHandler report.PrintPageBegin, Sub(s, e)
                                              ' A page's subtitle is the block current at its
                                              ' start, and the list records one per page.
                                              report.SubTitleLeft = operazioni(contatore).SottoTitolo
                                              sottotitoliPagina.Add(report.SubTitleLeft)
                                          End Sub
        AddHandler report.PrintPageBodyStart, Sub(s, e)
                                                  ' Prints the current block. A block not yet
                                                  ' concluded stays current for the next page.
                                                  ' Otherwise the counter advances, and the loop stops
                                                  ' when all blocks are done or when the next block
                                                  ' asks for a new page.
                                                  Do
                                                      operazioni(contatore).Stampa(report, e)
                                                      If Not operazioni(contatore).IsConclusa Then Exit Do
                                                      contatore += 1
                                                      If contatore = operazioni.Count Then Exit Do
                                                      report.SubTitleLeft = operazioni(contatore).SottoTitolo
                                                      If operazioni(contatore).NuovaPagina Then Exit Do
                                                  Loop
                                              End Sub
        ' More pages follow while contatore has not reached the number of blocks. Once the last
        ' block concludes, it equals Count.
        AddHandler report.PrintPageEnd, Sub(s, e) e.HasMorePages = contatore <> operazioni.Count
        AddHandler report.ReportEnd, Sub(s, e) fineReport = True

        report.Stampa()

        Dim pagine As List(Of Bitmap) = report.Pagine
        Assert.True(fineReport)
        Assert.Equal(operazioni.Count, contatore)
        ' 150 table rows need more than one page; PLC.INI asks for a page of its own.
        Assert.True(pagine.Count >= 3, "pagine: " & pagine.Count)
        Assert.Equal("Moduli", sottotitoliPagina(0))
        Assert.Equal("PLC.INI", sottotitoliPagina.Last())
        Assert.All(operazioni, Sub(o) Assert.True(o.IsConclusa))
        ' The first page is filled with table rows down to its lower part.
        Dim scuri As Integer = 0
        ' Samples every second pixel in x 70–400 and y 700–950 of the first page, counting pixels
        ' with brightness under 0.5 as drawn ink.
        For y As Integer = 700 To 950 Step 2
            For x As Integer = 70 To 400 Step 2
                If pagine(0).GetPixel(x, y).GetBrightness() < 0.5 Then scuri += 1
            Next
        Next
        Assert.True(scuri > 0)
    End Sub
End Class
