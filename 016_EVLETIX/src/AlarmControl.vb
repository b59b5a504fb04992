' A Windows Forms control that lists and prints alarm records from a Jet (Access) database file.
' Setting File opens an OleDb connection and loads the channel list. The list button then queries
' the Alarm table for the selected channels within an optional date range and binds the result to
' the grid. Checkbox states and column widths round-trip as XML through GetLayout and SetLayout,
' and widths kept in fields are reapplied after each reload. Printing needs SetReport assigned
' first; StampaReport checks those settings, builds a C1Report layout in code and sends it to the
' printer.
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports C1.C1Report


Public Class AlarmControl
#Region " Data Membro "
    Private mFile As String
    ''' <summary>
    ''' Stays Nothing until File names an existing file; every query routine does nothing while it
    ''' is Nothing.
    ''' </summary>
    Private mConn As OleDbConnection
    ''' <summary>
    ''' Last known widths of the first three grid columns; zero means the grid keeps its own width
    ''' after a reload.
    ''' </summary>
    Private col0width, col1width, col2width As Integer
    Private mReportSettings as ReportSettings
    Private mNumeroPenne As Integer
    ''' <summary>
    ''' Created anew for each print and disposed at the end of StampaReport.
    ''' </summary>
    Private rp As C1Report
#End Region
#Region " Costanti "
    Private Const MAX_NUMERO_COLONNE_PER_REPORT As Integer = 4
#End Region
#Region " Proprietà "

    Public Property DataEnd() As Date
        Get
            Return Me.DateEnd.Value
        End Get
        Set(ByVal Value As Date)
            ' Only the date part is stored, so the picker is set to midnight of that day.
            Me.DateEnd.Value = Value.Date
        End Set
    End Property

    Public Property DataStart() As Date
        Get
            Return Me.DateStart.Value
        End Get
        Set(ByVal Value As Date)
            Me.DateStart.Value = Value.Date
        End Set
    End Property

    <System.ComponentModel.Editor(GetType(Global.System.Windows.Forms.Design.FileNameEditor), GetType(Global.System.Drawing.Design.UITypeEditor))> _
    Public Property File() As String
        Get
            Return mFile
        End Get
        Set(ByVal Value As String)
            mFile = Value
            ' An empty path or a file that does not exist leaves the previous connection and
            ' channel list in place, though mFile still takes the new value.
            If Not mFile Is Nothing AndAlso mFile.Length <> 0 Then
                If System.IO.File.Exists(mFile) Then
                    ' The old connection is closed before it is replaced so it is not left open.
                    If Not mConn Is Nothing Then mConn.Close()
                    ' The connection is not opened here; OleDbDataAdapter.Fill opens and closes it
                    ' around each query.
                    mConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mFile & ";")
                    riempiListaCanali()
                End If
            End If
        End Set
    End Property
#End Region

    Private Sub btnAggiornaCanali_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornaCanali.Click
        riempiListaCanali()
    End Sub
    Private Sub riempiListaCanali()
        If Not mConn Is Nothing Then
            Dim da As New OleDbDataAdapter("select * from Channels", mConn)
            Dim dt As New DataTable
            da.Fill(dt)
            ListaCanali.Items.Clear()
            For Each row As DataRow In dt.Rows
                ' Each channel is taken from the first column of the Channels row, whatever that
                ' column is named.
                ListaCanali.Items.Add(row.Item(0))
            Next
        End If
    End Sub

    Private Sub btnAggiornaLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornaLista.Click
        riempiListaAllarmi()
    End Sub
    Private Sub riempiListaAllarmi()
        If Not mConn Is Nothing Then
            FlexGrid.Clear()
            ' With the start box unchecked, the picker's MinDate is used, so the lower bound is
            ' effectively open; the end bound works the same way with MaxDate.
            Dim dataI = MDBStrDate(DateStart.MinDate.Date)
            If CbDataStart.Checked = True Then dataI = MDBStrDate(DateStart.Value)
            Dim dataF = MDBStrDate(DateEnd.MaxDate.Date)
            ' Adding 24 hours takes in the whole end day: an end at midnight of day N becomes
            ' midnight of day N+1, and because BETWEEN is inclusive, records stamped exactly at
            ' that next midnight are included too.
            If CbDataEnd.Checked = True Then dataF = MDBStrDate(DateEnd.Value.AddHours(24))
            ' Dates are written into the SQL as Jet literals, while channel names go in as
            ' parameters.
            Dim selectquery As String = "SELECT * FROM Alarm WHERE (([TimeStamp] BETWEEN " & dataI & " AND " & dataF & ")"
            With ListaCanali
                If .SelectedItems.Count > 0 Then
                    selectquery = selectquery & " AND ("
                    ' One placeholder is added per selected channel, joined by OR, so three
                    ' selections give "(Channel=? OR Channel=? OR Channel=?)".
                    selectquery = selectquery & "Channel=?"
                    For ii = 1 To .SelectedItems.Count - 1
                        selectquery = selectquery & " OR Channel=?"
                    Next
                Else
                    ' With no channel selected, the method returns before querying, and the grid
                    ' stays empty because it was cleared above.
                    Exit Sub
                End If
            End With
            ' Closes both the OR group and the outer WHERE parenthesis.
            selectquery = selectquery & "))"
            Dim da As New OleDbDataAdapter(selectquery, mConn)
            For ii = 0 To ListaCanali.SelectedItems.Count - 1
                ' OleDb binds "?" parameters by position, so the names are ignored and the order
                ' must follow the order of the placeholders.
                da.SelectCommand.Parameters.AddWithValue("@Channel" & ii, ListaCanali.SelectedItems.Item(ii).ToString)
            Next
            Dim dt As New DataTable
            da.Fill(dt)
            ' Binding a new table rebuilds the grid columns, so widths and captions are reapplied
            ' below from the saved fields.
            flexGrid.DataSource = dt
            With flexGrid
                .Cols(0).Format = "G" : .Cols(0).Width = If(col0width > 0, col0width, .Cols(0).Width) : .Cols(0).Caption = My.Resources.DataOra : .Cols(0).StyleFixedDisplay.TextAlign = TextAlignEnum.CenterCenter
                .Cols(1).Width = If(col1width > 0, col1width, .Cols(1).Width) : .Cols(1).Caption = My.Resources.Canale : .Cols(1).StyleFixedDisplay.TextAlign = TextAlignEnum.CenterCenter
                .Cols(2).Width = If(col2width > 0, col2width, .Cols(2).Width) : .Cols(2).Caption = My.Resources.Evento : .Cols(2).StyleFixedDisplay.TextAlign = TextAlignEnum.CenterCenter
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds a Jet #month/day/year h:m:s# literal, month first whatever the culture, with no zero
    ''' padding: 14:07:09 on day 5 of month 3 gives "#3/5/" then the year, then " 14:7:9#".
    ''' </summary>
    Private Function MDBStrDate(ByVal data As DateTime) As String
        MDBStrDate = "#" & data.Month & "/" & data.Day & "/" & data.Year & " " _
            & data.Hour & ":" & data.Minute & ":" & data.Second & "#"
    End Function
    Public Function GetLayout() As String
        Dim currentSettings As New AlarmsSettings
        currentSettings.cbStartChecked = cbDataStart.Checked
        currentSettings.cbEndChecked = cbDataEnd.Checked
        ' Widths are read from the grid itself, not from the saved fields.
        currentSettings.Colonna0Width = FlexGrid.Cols(0).Width
        currentSettings.Colonna1Width = FlexGrid.Cols(1).Width
        currentSettings.Colonna2Width = FlexGrid.Cols(2).Width
        Dim strwriter As New StringWriter
        Dim serializer As New XmlSerializer(currentSettings.GetType)
        Try
            serializer.Serialize(strwriter, currentSettings)
        Catch ex As Exception
            ' A serialization failure is shown in a message box, and whatever text the writer
            ' already holds is still returned.
            MsgBox(ex.ToString)
        End Try
        Return strwriter.ToString
    End Function
    Public Function SetLayout(ByVal UserSet As String) As Boolean
        Dim strreader As New StringReader(UserSet)
        Dim serializer As New XmlSerializer(GetType(AlarmsSettings))
        Dim currentSettings As AlarmsSettings
        Dim readerSettings As New System.Xml.XmlReaderSettings
        ' DTDs are refused and no resolver is set, so the XML cannot pull in external entities.
        readerSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Try
            ' Unreadable XML returns False before any checkbox or width is changed.
            currentSettings = CType(serializer.Deserialize(System.Xml.XmlReader.Create(strreader, readerSettings)), AlarmsSettings)
        Catch ex As Exception
            Return False
        End Try
        With currentSettings
            cbDataStart.Checked = .cbStartChecked
            cbDataEnd.Checked = .cbEndChecked
            ' Widths are also saved into the fields so the next list reload keeps them.
            FlexGrid.Cols(0).Width = .Colonna0Width : col0width = .Colonna0Width
            FlexGrid.Cols(1).Width = .Colonna1Width : col1width = .Colonna1Width
            FlexGrid.Cols(2).Width = .Colonna2Width : col2width = .Colonna2Width
        End With
        Return True
    End Function
    ''' <summary>
    ''' Any single resize records all three widths.
    ''' </summary>
    Private Sub FlexGrid_AfterResizeColumn(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexGrid.AfterResizeColumn
        col0width = FlexGrid.Cols(0).Width
        col1width = FlexGrid.Cols(1).Width
        col2width = FlexGrid.Cols(2).Width
    End Sub

    ''' <summary>
    ''' Must be assigned before StampaReport, which reads its members without a null check.
    ''' </summary>
    Public Property SetReport() As ReportSettings
        Get
            Return mReportSettings
        End Get
        Set(ByVal Value As ReportSettings)
            mReportSettings = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns all failed checks joined as one message; an empty string means the settings passed.
    ''' </summary>
    Private Function checkImpostazioni(ByVal _report As ReportSettings) As String
        Dim str As String = String.Empty

        ' With no printer installed, the printer settings cannot be checked, so only this error is
        ' returned.
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            str += ErroriStampa.ErroreStampante      ' Se la stampa stampa su una stampante inesistente
            Return str                          ' non posso effettuare i controlli successivi
        End If

        With _report            ' Variabile temporanea
            If .DataIniziale > .DataFinale Then _
                str += ErroriStampa.ErroreData & vbCrLf         ' Controllo Corretezza date fornite

            If .StampaElementi = ReportSettings.Elementi.Niente Then _
                str += ErroriStampa.ErroreElementi & vbCrLf     ' Controllo se si vuole effettivamente stampare qualcosa

            If Not .SettingsStampante.IsValid Then _
                str += ErroriStampa.ErroreSettingsStampante     ' Controllo dell'inizializzazione dell'oggetto

        End With
        Return str
    End Function

    ''' <summary>
    ''' Returns an empty string on success, or the error text; when validation fails, nothing is
    ''' printed.
    ''' </summary>
    Public Function StampaReport() As String
        ' Controllare i dati di input
        Dim str As String = checkImpostazioni(mReportSettings)
        If str.Length > 0 Then Return str

        ' Inizializzare gli oggetti PageSetupDialog e C1Report
        rp = New C1Report
        Try
        Dim objPrintersSetup As New System.Windows.Forms.PageSetupDialog
        objPrintersSetup.PrinterSettings = mReportSettings.SettingsStampante
        objPrintersSetup.PageSettings = mReportSettings.SettingsStampante.DefaultPageSettings
        objPrintersSetup.PageSettings.Landscape = False

        ' Inizializzare la query e lo Structure relativi 
        Dim sCommand As String = ""
        Dim dt As New DataTable
        ' The query covers every channel's alarms between the report's start and end dates.
        sCommand = buildQuery(0, mReportSettings.ListaPenne.Count - 1)
        
        If sCommand.Length > 0 Then         ' Se ho la query (deve esserci) 
            dt = Funzioni.Fill(mConn, sCommand)       ' Inizializzo con il datareader
            ' The layout must be built before the data source is attached and the document
            ' printed.
            generaReport(dt)
            rp.Document.PrinterSettings = mReportSettings.SettingsStampante
            rp.DataSource.Recordset = dt
            rp.Document.Print()
        Else                                            ' Se sono qui è perchè non è stato
            str += ErroriStampa.ErroreStringaQuery & vbCrLf     ' possibile creare la stringa di query
        End If
        Finally
            ' The report is disposed even if querying or printing throws; the exception still
            ' reaches the caller.
            rp.Dispose()
        End Try
        Return str                              ' Tutto Ok
    End Function
    Private Function buildQuery(ByVal startIndex As Integer, ByVal endIndex As Integer) As String
        ' Both bounds are inclusive, and unlike the list query no 24 hours are added, so an end
        ' date at midnight leaves out that day's later alarms.
        Return "SELECT [TimeStamp], Channel, Event FROM Alarm WHERE ([TimeStamp] BETWEEN " & MDBStrDate(mReportSettings.DataIniziale) & " AND " & MDBStrDate(mReportSettings.DataFinale) & ")"
    End Function
    Private Sub generaReport(ByVal dt As DataTable)
        Dim c As C1.C1Report.Field
        ' Every section is rebuilt from scratch on each print.
        rp.Clear()

        ' Inizializzazione Foglio
        rp.Layout.Orientation = OrientationEnum.Portrait
        rp.Layout.PaperSize = PaperKind.A4

        rp.Layout.MarginTop = 400
        rp.Layout.MarginBottom = 600

        ' Sezione Intestazione
        With rp.Sections(SectionTypeEnum.PageHeader)
            .Visible = True

            ' Header and detail fields share left edges of 0, 1814 and 3628, so each label sits
            ' above its value; the detail boxes are 80 units narrower.
            c = .Fields.Add("LblTimeStamp", "TimeStamp", 0, 900, 1800, 300) : c.BorderStyle = C1.C1Report.BorderStyleEnum.Solid : c.BorderColor = System.Drawing.Color.Black : c.ForeColor = Color.Black : c.BackColor = Color.Orange : c.Font.Name = "Arial Narrow" : c.Font.Size = 10 : c.MarginLeft = 150
            c = .Fields.Add("LblChannel", "Channel", 1814, 900, 1800, 300) : c.BorderStyle = C1.C1Report.BorderStyleEnum.Solid : c.BorderColor = System.Drawing.Color.Black : c.ForeColor = Color.Black : c.BackColor = Color.Orange : c.Font.Name = "Arial Narrow" : c.Font.Size = 10 : c.MarginLeft = 150
            c = .Fields.Add("LblEvent", "Event", 3628, 900, 5443, 300) : c.BorderStyle = C1.C1Report.BorderStyleEnum.Solid : c.BorderColor = System.Drawing.Color.Black : c.ForeColor = Color.Black : c.BackColor = Color.Orange : c.Font.Name = "Arial Narrow" : c.Font.Size = 10 : c.MarginLeft = 150
        End With

        'Sezione Dettagli 1
        With rp.Sections(SectionTypeEnum.Detail)
            .Visible = True
            ' Calculated makes the text an expression, so "TimeStamp" shows each row's value
            ' rather than the literal word.
            c = .Fields.Add("LblTimeStamp", "TimeStamp", 0, 100, 1720, 300) : c.Calculated = True : c.ForeColor = Color.Black : c.Font.Name = "Arial Narrow" : c.Font.Size = 10 : c.MarginLeft = 150
            c = .Fields.Add("LblChannel", "Channel", 1814, 100, 1720, 300) : c.Calculated = True : c.ForeColor = Color.Black : c.Font.Name = "Arial Narrow" : c.Font.Size = 10 : c.MarginLeft = 150
            c = .Fields.Add("LblEvent", "Event", 3628, 100, 5363, 300) : c.Calculated = True : c.ForeColor = Color.Black : c.Font.Name = "Arial Narrow" : c.Font.Size = 10 : c.MarginLeft = 150
        End With

        'Sezione Pie'
        With rp.Sections(SectionTypeEnum.PageFooter)
            .Visible = True
            ' "Page" and "Now" are evaluated as expressions for the page number and the print
            ' time.
            c = .Fields.Add("FldNumeroPagina", "Page", 9072, 20, 300, 300) : c.Calculated = True
            c = .Fields.Add("FldOra", "Now", 0, 20, 2000, 300) : c.Calculated = True
            ' Not calculated, so it prints the database file name as literal text.
            c = .Fields.Add("FldFile", Path.GetFileName(mFile), 2000, 20, 6000, 300)

        End With

    End Sub
End Class
