' Turns the current PLC project into a printable report and also handles a few main-form menu and
' panel events. Printing starts when stampaReport or anteprimaReport creates a new ReportDocument.
' Its ReportBegin event resets CounterOperaz and calls preparaReport, which fills Operazioni with
' table and text print operations and keeps their row lists in TestiParametri. The page events
' then walk Operazioni in order, one page at a time, until the counter reaches the end, and
' ReportEnd empties both lists. The module context menu copies one module's configuration and
' pastes it onto another compatible module.
Imports Landador.Configurazione
Imports Landador.Utility
Imports Landador.Report
Imports Landador.Testi
Imports ZNET.TestiNs
Imports SandBar
Imports SandDock
Imports Landador.Controlli
Imports ZNET.DataRec
Imports ZNET.Moduli
Imports EVLETIX

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

#Region " Campi "

#End Region
#Region " Stampa "

#Region " Prepara "

    ''' <summary>
    ''' Runs from ReportBegin, so it rebuilds the whole list of print operations for every print or
    ''' preview. Each section adds one or more OSTabella or OSTesto objects to Operazioni, and the
    ''' page handlers print them in the order they are added here. Config.OpzioniStampa is read by
    ''' index: 0 controls the ZTWS variables and is passed to ParametriStampa, 1 the per-module
    ''' pages, 2 the variable list, and 3 to 8 the INI and IsaGraf text sections. The remaining
    ''' sections are always included.
    ''' </summary>
    Private Sub preparaReport()

        With report
            .DocumentName = PlcTWS.Opzioni.NomeProgetto
            .Title = TestiComuni.Progetto & " " & Res.CommonRes.ZNET_Name & ": " & PlcTWS.Opzioni.NomeProgetto
            .SubTitleRight = ""
            ' PadLeft(4) pads the time label with spaces to at least four characters, so a
            ' three-character label gets one leading space. Longer labels are left as they are.
            .FooterLeft = TestiComuni.Data & ": " & Now.ToLongDateString & " " & TestiComuni.Ora.PadLeft(4) & ": " & Now.ToShortTimeString
            .Font = New Font("Arial", 10)
            .SubTitleLeft = TestiLoc.frmMain.ImpostazioniProgetto
        End With

        ' These three variables are reused for every section. c always holds the column just
        ' added, so the next column can start at c.Left + c.Width.
        Dim t As OSTabella
        Dim c As ReportColumn
        Dim s As OSTesto

        'Stampa dei parametri progetto----------------------------------------
        t = New OSTabella(True, False, TestiLoc.frmMain.ImpostazioniProgetto)
        ' The list is added to TestiParametri before it is bound, and the table reads it back as
        ' the last element. TestiParametri keeps every list referenced until ReportEnd clears it,
        ' which is after every page has been printed.
        TestiParametri.Add(parametriProgetto())
        With t
            ' Parameter tables use two columns: the label at left 0 and the value at left 350.
            ' IntestazioneCol is False for these two-column lists and True for the data tables
            ' below.
            .Colonne.Add("Par", "Par", 0)
            .Colonne.Add(TestiComuni.Valore, "Valore", 350)
            .DataSource = TestiParametri(TestiParametri.Count - 1)
            .IntestazioneCol = False
        End With
        Operazioni.Add(t)
        'Stampa dei parametri TWSNT---------------------------------------------
        t = New OSTabella(False, True, TestiLoc.frmMain.ImpostazioniTWSFormat(Res.CommonRes.PLCName))
        ' The same flag that decides whether the ZTWS variable table is printed is also passed to
        ' PlcTWS.ParametriStampa.
        TestiParametri.Add(PlcTWS.ParametriStampa(Config.OpzioniStampa(0)))
        With t
            .Colonne.Add("Par", "Par", 0)
            .Colonne.Add(TestiComuni.Valore, "Valore", 350)
            .DataSource = TestiParametri(TestiParametri.Count - 1)
            .IntestazioneCol = False
        End With
        Operazioni.Add(t)
        '----------------
        If Config.OpzioniStampa(0) Then
            t = New OSTabella(False, True, TestiComuni.Variabili & " ZTWS")
            With t
                ' Columns are laid out left to right by chaining positions. For example, IsPlcINI
                ' sits at 0 with width 20, so ID starts at 20. ID is 110 wide, so Nome starts at
                ' 130, Descrizione at 240 and TipoIndirizzo at 350. A width change here shifts
                ' every column to its right.
                c = .Colonne.Add("", "IsPlcINI", 0, 20)
                c = .Colonne.Add(TestiLoc.frmMain.Contenuto, "ID", c.Left + c.Width, 110)
                c = .Colonne.Add(TestiComuni.Nome, "Nome", c.Left + c.Width, 110)
                c = .Colonne.Add(TestiComuni.Descrizione, "Descrizione", c.Left + c.Width, 110)
                c = .Colonne.Add(TestiLoc.frmMain.Ind, "TipoIndirizzo", c.Left + c.Width, 50)
                c = .Colonne.Add(TestiComuni.Tipo, "TipoDato", c.Left + c.Width, MARGINE_PAG)
                c = .Colonne.Add("Elem.", "ElementiArrayToString", c.Left + c.Width, 60)
                c = .Colonne.Add("OPC", "IsOPC", c.Left + c.Width, 30)
                c = .Colonne.Add("", "GruppoLetturaOPC", c.Left + c.Width, 30)
                c = .Colonne.Add("IsaGraf", "IsIsaGraf", c.Left + c.Width, 30)
                c = .Colonne.Add("", "NetworkAddress", c.Left + c.Width, 30)
                c = .Colonne.Add("Movicon", "IsMovicon", c.Left + c.Width, 40)
                .DataSource = PlcTWS.Variables
                .IntestazioneCol = True
            End With
            Operazioni.Add(t)
        End If
        'STAMPA DEI MODULI-------------------------------------------------
        t = New OSTabella(True, False, TestiComuni.Moduli)
        ' The return value of this first call is discarded. The second call on the total line
        ' supplies the overall percentage.
        PlcTWS.CalcolaOccupazione()
        With t
            .Colonne.Add("N°", "Numero", 0)
            .Colonne.Add(TestiComuni.Tipo, "NomeTipo", 30)
            .Colonne.Add(TestiComuni.Indirizzo, "Indirizzo", 150)
            .Colonne.Add("Scan Rate", "ScanRate", 250)
            .Colonne.Add(TestiLoc.frmMain.Blocchi, "Blocchi", 350)
            .Colonne.Add("mSec", "Millisecondi", 450, "0.00")
            .Colonne.Add("%", "Perc", 550, "0.00")
            .DataSource = PlcTWS.Moduli
            .IntestazioneCol = True
        End With
        Operazioni.Add(t)
        s = New OSTesto(False, False, "")
        ' The total is formatted with two decimals and placed after two line breaks, in a text
        ' operation added just after the modules table.
        s.Testo = vbCrLf & vbCrLf & " " & TestiLoc.frmMain.OccupazioneTotale & ": " & Format(PlcTWS.CalcolaOccupazione, "0.00") & " %"
        Operazioni.Add(s)
        'STAMPA IMPOSTAIZIONI ALLARMI----------------------------------------------
        t = New OSTabella(True, False, TestiLoc.Allarme.ImpostazioniAllarmi)
        TestiParametri.Add(PlcTWS.AllarmiRTU.ParametriStampa())
        With t
            .Colonne.Add("Par", "Par", 0)
            .Colonne.Add(TestiComuni.Valore, "Valore", 350)
            .DataSource = TestiParametri(TestiParametri.Count - 1)
            .IntestazioneCol = False
        End With
        Operazioni.Add(t)
        '------Stampa allarmi digitali
        Dim allarmi As ArrayList
        ' The eight digital alarm groups are numbered 0 to 7, and that number is printed as is in
        ' the title. A group whose list is empty adds no table and no entry in TestiParametri.
        For i As Integer = 0 To 7
            allarmi = PlcTWS.StampaAllarmiDigitali(i)
            If allarmi.Count > 0 Then
                t = New OSTabella(False, True, TestiLoc.frmMain.AllarmiDigitali & " - " & TestiComuni.Gruppo & " " & i)
                TestiParametri.Add(allarmi)
                With t
                    c = .Colonne.Add(TestiComuni.Nome, "Nome", 0, 140)
                    c = .Colonne.Add(TestiComuni.Descrizione, "Descrizione", c.Left + c.Width, 230)
                    c = .Colonne.Add(TestiComuni.Variabile, "NomeVar", c.Left + c.Width, 110)
                    c = .Colonne.Add("Bit", "Bit", c.Left + c.Width, 30)
                    c = .Colonne.Add(TestiLoc.Allarme.FiltroSMS, "DurataFiltro", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Negato, "Negato", c.Left + c.Width, 50)
                    c = .Colonne.Add("SMS ON->OFF", "SMSRientro", c.Left + c.Width, 50)
                    .DataSource = TestiParametri(TestiParametri.Count - 1)
                    .IntestazioneCol = True
                End With
                Operazioni.Add(t)
            End If
        Next
        '------Stampa allarmi Analogici
        For i As Integer = 0 To 7
            ' The analogue alarm groups follow the same rule: only non-empty groups among 0 to 7
            ' produce a table.
            allarmi = PlcTWS.StampaAllarmiAnalogici(i)
            If allarmi.Count > 0 Then
                t = New OSTabella(False, True, TestiLoc.frmMain.AllarmiAnalogici & " - " & TestiComuni.Gruppo & " " & i)
                TestiParametri.Add(allarmi)
                With t
                    c = .Colonne.Add(TestiComuni.Nome, "Nome", 0, 80)
                    c = .Colonne.Add(TestiComuni.Descrizione, "Descrizione", c.Left + c.Width, 120)
                    c = .Colonne.Add(TestiComuni.Variabile, "NomeVar", c.Left + c.Width, 100)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_ISIng, "IS_Ing", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_FSIng, "FS_Ing", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_ISTec, "IS_Tec", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_FSTec, "FS_Tec", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_SogliaInf, "SogliaInf", c.Left + c.Width, MARGINE_PAG)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_SogliaSup, "SogliaSup", c.Left + c.Width, 80)
                    c = .Colonne.Add(TestiLoc.Allarme.FiltroSMS, "DurataFiltro", c.Left + c.Width, 50)
                    .DataSource = TestiParametri(TestiParametri.Count - 1)
                    .IntestazioneCol = True
                End With
                Operazioni.Add(t)
            End If
        Next
        '---------STAMPA IMPOSTAZIONI VARLOGEMAIL-------------------------------
        t = New OSTabella(True, False, TestiLoc.Allarme.ImpostazioniVarLog)
        TestiParametri.Add(PlcTWS.VarLogEmail.ParametriStampa)
        With t
            .Colonne.Add("Par", "Par", 0)
            .Colonne.Add(TestiComuni.Valore, "Valore", 350)
            .DataSource = TestiParametri(TestiParametri.Count - 1)
            .IntestazioneCol = False
        End With
        Operazioni.Add(t)
        '---------STAMPA CONFIGURAZIONE VARLOG
        t = New OSTabella(False, True, TestiLoc.frmMain.ConfigurazioneGeneraleVarLog)
        With t
            c = .Colonne.Add(TestiLoc.Allarme.VarLog_Enabled, "Enabled", 0, 150)
            c = .Colonne.Add(TestiLoc.Allarme.VarLog_NumCampioni, "NumCampioni", c.Left + c.Width, 150)
            c = .Colonne.Add(TestiLoc.Allarme.VarLog_PeriodoCamp, "PeriodoCamp", c.Left + c.Width, 200)
            c = .Colonne.Add(TestiLoc.Allarme.VarLog_CSV, "CSV", c.Left + c.Width, 150)
            ' PlcTWS.GruppoVarLog is bound directly, without going through TestiParametri.
            .DataSource = PlcTWS.GruppoVarLog
            .IntestazioneCol = True
        End With
        Operazioni.Add(t)
        '-------Stampa variabili VarLog
        Dim varLog As ArrayList
        ' The four VarLog groups use indices 0 to 3. The title is built with i + 1, so group 0 is
        ' titled by LogDatiGruppo(1).
        For i As Integer = 0 To 3
            varLog = PlcTWS.StampaVarLog(i)
            If varLog.Count > 0 Then
                t = New OSTabella(False, True, TestiLoc.frmMain.LogDatiGruppo(i + 1))
                TestiParametri.Add(varLog)
                With t
                    c = .Colonne.Add(TestiComuni.Nome, "Nome", 0, 80)
                    c = .Colonne.Add(TestiComuni.Descrizione, "Descrizione", c.Left + c.Width, 110)
                    c = .Colonne.Add(TestiComuni.Variabile, "NomeVar", c.Left + c.Width, 100)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_ISIng, "IS_Ing", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_FSIng, "FS_Ing", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_ISTec, "IS_Tec", c.Left + c.Width, 60)
                    c = .Colonne.Add(TestiLoc.Allarme.Ana_FSTec, "FS_Tec", c.Left + c.Width, 60)
                    c = .Colonne.Add(TestiLoc.Allarme.VarLog_UdM, "UdM", c.Left + c.Width, 100)
                    c = .Colonne.Add(TestiLoc.Allarme.VarLog_Media, "Media", c.Left + c.Width, 100)
                    .DataSource = TestiParametri(TestiParametri.Count - 1)
                    .IntestazioneCol = True
                End With
                Operazioni.Add(t)
            End If
        Next
        '-----------VARIABILI------------------
        If Config.OpzioniStampa(2) Then
            t = New OSTabella(True, False, TestiComuni.Variabili)
            With t
                .Colonne.Add(TestiComuni.Nome, "Nome", 0)
                .Colonne.Add(TestiComuni.Indirizzo, "IndirizzoModulo", 200)
                .DataSource = PlcTWS.Variabili
                .IntestazioneCol = True
            End With
            Operazioni.Add(t)
        End If

        '------------MODULI---------------------------
        Dim modulo As Moduli.Modulo
        ' Each module adds three operations in a fixed order: parameters, variables, then bits.
        ' The titles show Index + 1, so a module with Index 0 prints as "n. 1".
        If Config.OpzioniStampa(1) Then
            For Each modulo In PlcTWS.Moduli
#Region "Stampa Parametri SingoloModulo"
                t = New OSTabella(True, False, TestiLoc.frmMain.ImpostazioniModulo & " n. " & modulo.Index + 1 & " - " & TestiComuni.Tipo & " " & modulo.NomeTipo & " - " & TestiComuni.Indirizzo & " " & modulo.Indirizzo)
                TestiParametri.Add(modulo.ParametriStampa)
                With t
                    .Colonne.Add("Par", "Par", 0)
                    .Colonne.Add(TestiComuni.Valore, "Valore", 300)
                    .DataSource = TestiParametri(TestiParametri.Count - 1)
                    .IntestazioneCol = False
                End With
                Operazioni.Add(t)
#End Region
#Region "Stampa Variabili Analogiche SingoloModulo"
                t = New OSTabella(False, True, TestiLoc.frmMain.VariabiliModulo & " n. " & modulo.Index + 1 & " - " & TestiComuni.Tipo & " " & modulo.NomeTipo & " - " & TestiComuni.Indirizzo & " " & modulo.Indirizzo)
                With t
                    ' This uses the same column chain as the ZTWS variable table, but is bound to
                    ' the variables of this module only.
                    c = .Colonne.Add("", "IsPlcINI", 0, 20)
                    c = .Colonne.Add(TestiLoc.frmMain.Contenuto, "ID", c.Left + c.Width, 110)
                    c = .Colonne.Add(TestiComuni.Nome, "Nome", c.Left + c.Width, 110)
                    c = .Colonne.Add(TestiComuni.Descrizione, "Descrizione", c.Left + c.Width, 110)
                    c = .Colonne.Add(TestiLoc.frmMain.Ind, "TipoIndirizzo", c.Left + c.Width, 50)
                    c = .Colonne.Add(TestiComuni.Tipo, "TipoDato", c.Left + c.Width, MARGINE_PAG)
                    c = .Colonne.Add("Elem.", "ElementiArrayToString", c.Left + c.Width, 60)
                    c = .Colonne.Add("OPC", "IsOPC", c.Left + c.Width, 30)
                    c = .Colonne.Add("", "GruppoLetturaOPC", c.Left + c.Width, 30)
                    c = .Colonne.Add("IsaGraf", "IsIsaGraf", c.Left + c.Width, 30)
                    c = .Colonne.Add("", "NetworkAddress", c.Left + c.Width, 30)
                    c = .Colonne.Add("Movicon", "IsMovicon", c.Left + c.Width, 40)
                    .DataSource = modulo.Variables
                    .IntestazioneCol = True
                End With
                Operazioni.Add(t)
#End Region
#Region "Stampa Variabili Digitali SingoloModulo"
                t = New OSTabella(False, True, TestiLoc.frmMain.VariabiliDigitali & " n. " & modulo.Index + 1 & " - " & TestiComuni.Tipo & " " & modulo.NomeTipo & " - " & TestiComuni.Indirizzo & " " & modulo.Indirizzo)
                With t
                    ' Bits get a shorter chain. Enabled is at 0 with width 20, ID at 20, Nome at
                    ' 130 and Descrizione at 280.
                    c = .Colonne.Add("", "Enabled", 0, 20)
                    c = .Colonne.Add(TestiLoc.frmMain.Contenuto, "ID", c.Left + c.Width, 110)
                    c = .Colonne.Add(TestiComuni.Nome, "Nome", c.Left + c.Width, 150)
                    c = .Colonne.Add(TestiComuni.Descrizione, "Descrizione", c.Left + c.Width, 300)
                    .DataSource = modulo.Bits
                    .IntestazioneCol = True
                End With
                Operazioni.Add(t)
#End Region
            Next
        End If
        '-------------Stampa dei file.ini o testi---------------------------------
        If Config.OpzioniStampa(3) Then
            s = New OSTesto(True, False, "TWS.INI")
            s.Testo = PlcTWS.TWSINI
            Operazioni.Add(s)
        End If
        If Config.OpzioniStampa(4) Then
            s = New OSTesto(False, True, "PLC.INI")
            s.Testo = PlcTWS.PLCINI
            Operazioni.Add(s)
        End If
        If Config.OpzioniStampa(5) Then
            s = New OSTesto(False, True, "VARS.INI")
            s.Testo = PlcTWS.VARSINI
            Operazioni.Add(s)
        End If
        If Config.OpzioniStampa(6) Then
            s = New OSTesto(False, True, "PASS.INI")
            s.Testo = PlcTWS.Sicurezza.PASSINI
            Operazioni.Add(s)
        End If
        If Config.OpzioniStampa(7) Then
            s = New OSTesto(True, False, "File OPC Server: OPC.INI")
            s.Testo = PlcTWS.OPCINI
            Operazioni.Add(s)
        End If
        ' A single flag adds four consecutive text operations, for cnx, dco, dlo and drv.
        If Config.OpzioniStampa(8) Then
            s = New OSTesto(True, False, "File IsaGraf: Appli.cnx")
            s.Testo = PlcTWS.cnx
            Operazioni.Add(s)
            s = New OSTesto(False, True, "File IsaGraf: Appli.dco")
            s.Testo = PlcTWS.dco
            Operazioni.Add(s)
            s = New OSTesto(False, True, "File IsaGraf: Appli.dlo")
            s.Testo = PlcTWS.dlo
            Operazioni.Add(s)
            s = New OSTesto(False, True, "File IsaGraf: Appli.drv")
            s.Testo = PlcTWS.drv
            Operazioni.Add(s)
        End If
    End Sub

    ''' <summary>
    ''' Builds the label and value pairs for the first report table. Both dates use the "F" format,
    ''' which is the full date and long time pattern of the current culture.
    ''' </summary>
    Private Function parametriProgetto() As ArrayList
        Dim lista As New ArrayList
        With PlcTWS.Opzioni
            lista.Add(New Parametro(TestiLoc.frmMain.NomeDelProgetto & ":", .NomeProgetto))
            lista.Add(New Parametro(TestiLoc.frmMain.AutoreDelProgetto & ":", .AutoreProgetto))
            lista.Add(New Parametro(TestiLoc.frmMain.DataCreazione, .DataCreazione.ToString("F")))
            lista.Add(New Parametro(TestiLoc.frmMain.DataUltimaModifica, .DataUltimaModifica.ToString("F")))
            lista.Add(New Parametro(TestiComuni.Versione & " " & Res.CommonRes.ZNET_Name & ":", Landador.Configurazione.App.Versione))
        End With
        Return lista
    End Function
#End Region

#Region " Stampa - gestori evento "
    ''' <summary>
    ''' Prints as many operations as fit in the body of one page. An operation that is not finished
    ''' after Stampa ends the page, and it continues on the next page, where Stampa is called again
    ''' for the same CounterOperaz. When an operation finishes, the counter advances. The loop then
    ''' stops if no operations are left, or if the next operation has NuovaPagina set. Otherwise the
    ''' next operation is printed on the same page.
    ''' </summary>
    Private Sub report_PrintPageBodyStart(ByVal sender As Object, ByVal e As Landador.Report.ReportPageEventArgs) Handles report.PrintPageBodyStart
top:
        ' Operazioni must not be empty here. preparaReport always adds several operations before
        ' the first page is printed.
        Operazioni(CounterOperaz).Stampa(report, e)
        If Operazioni(CounterOperaz).IsConclusa Then
            CounterOperaz += 1
        Else
            Exit Sub
        End If
        ' Stopping here leaves CounterOperaz equal to Operazioni.Count, which PrintPageEnd reads
        ' as the end of the document.
        If CounterOperaz = Operazioni.Count Then Exit Sub
        ' The subtitle moves to the next operation before it is printed, whether it prints on this
        ' page or the next.
        report.SubTitleLeft = Operazioni(CounterOperaz).SottoTitolo
        If Operazioni(CounterOperaz).NuovaPagina Then Exit Sub
        GoTo top
    End Sub
#End Region
#Region " Stampe - gestori eventi "

    ''' <summary>
    ''' A new ReportDocument is assigned every time, so the Handles clauses of this form attach to
    ''' the new instance. Its ReportBegin then rebuilds the operations. Printing happens only if the
    ''' dialog returns OK. The dialog allows a page range and printing to file, but not a selection.
    ''' </summary>
    Private Sub stampaReport()
        report = New ReportDocument
        ' All four margins use MARGINE_PAG. The font set here is set again in preparaReport.
        report.DefaultPageSettings.Margins = New Printing.Margins(MARGINE_PAG, MARGINE_PAG, MARGINE_PAG, MARGINE_PAG)
        report.DocumentName = PlcTWS.Opzioni.NomeProgetto
        report.Font = New Font("Arial", 10)
        Dim d As New PrintDialog
        d.Document = report
        d.AllowPrintToFile = True
        d.AllowSelection = False
        d.AllowSomePages = True
        d.ShowHelp = True
        Dim res As DialogResult = d.ShowDialog
        If res = DialogResult.OK Then report.Print()
    End Sub

    ''' <summary>
    ''' The preview uses the same document setup as printing. The dialog opens maximised at zoom
    ''' 1.0, and AutoZoom is turned off so the fixed zoom is not overridden. The dialog is disposed
    ''' after it closes.
    ''' </summary>
    Private Sub anteprimaReport()
        report = New ReportDocument
        report.DefaultPageSettings.Margins = New Printing.Margins(MARGINE_PAG, MARGINE_PAG, MARGINE_PAG, MARGINE_PAG)
        report.DocumentName = PlcTWS.Opzioni.NomeProgetto
        report.Font = New Font("Arial", 10)
        Dim p As New PrintPreviewDialog
        p.Document = report
        p.WindowState = FormWindowState.Maximized
        p.PrintPreviewControl.AutoZoom = False
        p.PrintPreviewControl.Zoom = 1.0
        p.ShowDialog()
        p.Dispose()
    End Sub

#End Region
#End Region

    ''' <summary>
    ''' Each page starts with the subtitle of the operation that will print first on it. This
    ''' includes an operation carried over from the previous page.
    ''' </summary>
    Private Sub report_PrintPageBegin(ByVal sender As Object, ByVal e As Landador.Report.ReportPageEventArgs) Handles report.PrintPageBegin
        report.SubTitleLeft = Operazioni(CounterOperaz).SottoTitolo
    End Sub

    ''' <summary>
    ''' More pages are requested while the counter has not passed the last operation.
    ''' PrintPageBodyStart advances it only when an operation finishes.
    ''' </summary>
    Private Sub report_PrintPageEnd(ByVal sender As Object, ByVal e As Landador.Report.ReportPageEventArgs) Handles report.PrintPageEnd
        e.HasMorePages = CounterOperaz <> Operazioni.Count
    End Sub

    ''' <summary>
    ''' Clearing both lists means the next print or preview starts empty. ReportBegin then fills
    ''' them again through preparaReport.
    ''' </summary>
    Private Sub report_ReportEnd(ByVal sender As Object, ByVal e As Landador.Report.ReportPageEventArgs) Handles report.ReportEnd
        Operazioni.Clear()
        TestiParametri.Clear()
    End Sub

    ''' <summary>
    ''' The counter must be reset before preparaReport builds the list, so that page handling starts
    ''' at the first operation.
    ''' </summary>
    Private Sub report_ReportBegin(ByVal sender As Object, ByVal e As Landador.Report.ReportPageEventArgs) Handles report.ReportBegin
        CounterOperaz = 0
        preparaReport()
    End Sub

    ''' <summary>
    ''' Assumes the active control is a ButtonModulo; the cast throws for any other control. The
    ''' copied module's configuration is applied to the module of that button. The menu item is
    ''' enabled only after the checks in CMElimina_BeforePopup pass.
    ''' </summary>
    Private Sub mnuIncollaConfigurazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIncollaConfigurazione.Activate
        Dim modulo As Moduli.Modulo = DirectCast(Me.ActiveControl, Controlli.ButtonModulo).Modulo
        modulo.CopiaConfigurazione(mModuloCopiato)
    End Sub

    ''' <summary>
    ''' Stores the module object itself, not a snapshot. Any changes made to it before pasting are
    ''' included when the configuration is pasted.
    ''' </summary>
    Private Sub mnuCopiaConfigurazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopiaConfigurazione.Activate
        mModuloCopiato = DirectCast(Me.ActiveControl, Controlli.ButtonModulo).Modulo
    End Sub

    ''' <summary>
    ''' Before the context menu opens, records the module under the cursor in mModuloSelezionato and
    ''' decides whether paste is allowed.
    ''' </summary>
    Private Sub CMElimina_BeforePopup(ByVal sender As Object, ByVal e As TD.SandBar.MenuPopupEventArgs) Handles cmElimina.BeforePopup
        Dim mod1 As Moduli.Modulo = DirectCast(Me.ActiveControl, Controlli.ButtonModulo).Modulo
        mModuloSelezionato = mod1
        ' Paste is off if nothing has been copied, or if the target is the same object that was
        ' copied.
        If mModuloCopiato Is Nothing OrElse mModuloCopiato Is mod1 Then
            mnuIncollaConfigurazione.Enabled = False
            Exit Sub
        End If
        ' Modules must have the same Tipo. For USER modules, the NomeTipo must also match and both
        ' modules must have the same number of Variables. For example, two USER modules with the
        ' same NomeTipo but 8 and 10 variables leave paste disabled. Any other matching type
        ' enables paste directly.
        If mod1.Tipo = mModuloCopiato.Tipo Then
            If mod1.Tipo = Config.TipoModulo.USER Then
                If mod1.NomeTipo = mModuloCopiato.NomeTipo Then
                    mnuIncollaConfigurazione.Enabled = mod1.Variables.Count = mModuloCopiato.Variables.Count
                Else
                    mnuIncollaConfigurazione.Enabled = False
                End If
            Else
                mnuIncollaConfigurazione.Enabled = True
            End If
        Else
            mnuIncollaConfigurazione.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Clears the main log through MainLog.Cancella when the log context menu item is activated.
    ''' </summary>
    Private Sub mnuCmLogCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCmLogCancella.Activate
        MainLog.Cancella()
    End Sub

    ''' <summary>
    ''' The checked state of the button, read after activation, decides whether the left panel is
    ''' shown or hidden.
    ''' </summary>
    Private Sub pbTree_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles pbTree.Activate
        Me.visualizzaPannelloSx(pbTree.Checked)
    End Sub

    ''' <summary>
    ''' The checked state of the button decides whether the bottom panel is shown or hidden.
    ''' </summary>
    Private Sub pbWatch_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbWatch.Activate
        Me.visualizzaPannelloBasso(pbWatch.Checked)
    End Sub
End Class
