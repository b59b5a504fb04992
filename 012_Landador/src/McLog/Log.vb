Imports System.IO
Imports System.Text

Namespace McLog

    ''' <summary>
    ''' Log dell'applicazione: ogni messaggio va nel file di log e nella ListView indicata
    ''' (direttamente o dentro un controllo contenitore come LoggerControl), secondo le
    ''' opzioni OpzioniLogFile e OpzioniLogLV. Si può scrivere da qualsiasi thread: la lista
    ''' è aggiornata sul thread che l'ha creata.
    ''' </summary>
    Public Class Log
        Implements IDisposable

#Region "Costanti"
        ''' <summary>Righe in memoria oltre le quali il file viene scritto senza attendere Flush.</summary>
        Private Const RIGHE_BUFFER As Integer = 50
        ''' <summary>Righe massime tenute nella lista; le più vecchie sono tolte.</summary>
        Private Const RIGHE_LISTA As Integer = 5000
        Private Const SEZIONE_INI As String = "Log"
#End Region

#Region "Campi"
        Private ReadOnly mNome As String
        Private ReadOnly mFile As String
        Private ReadOnly mLista As ListView
        Private ReadOnly mBuffer As New List(Of String)
        Private ReadOnly mLock As New Object
        Private mOpzioniLogFile As New OpzioniLog
        Private mOpzioniLogLV As New OpzioniLog
        Private mAutoscroll As Boolean = True
        Private mOrderInverted As Boolean
        Private mFileINI As String = String.Empty
        Private mDisposed As Boolean
#End Region

#Region "Costruttori"
        ''' <summary>
        ''' Crea il log con il nome, il file e il controllo che mostra i messaggi: una ListView,
        ''' oppure un controllo che ne contiene una (il primo trovato). Con Nothing il log va solo
        ''' nel file.
        ''' </summary>
        Public Sub New(ByVal nome As String, ByVal file As String, ByVal vista As Control)
            mNome = nome
            mFile = file
            mLista = trovaLista(vista)
            If mLista IsNot Nothing AndAlso mLista.Columns.Count = 0 Then
                mLista.View = View.Details
                mLista.Columns.Add("Data/Ora", 130)
                mLista.Columns.Add("Tipo", 80)
                mLista.Columns.Add("Messaggio", 600)
            End If
            If TypeOf vista Is LoggerControl Then DirectCast(vista, LoggerControl).Log = Me
        End Sub

        Private Shared Function trovaLista(ByVal c As Control) As ListView
            If c Is Nothing Then Return Nothing
            If TypeOf c Is ListView Then Return DirectCast(c, ListView)
            For Each figlio As Control In c.Controls
                Dim lv As ListView = trovaLista(figlio)
                If lv IsNot Nothing Then Return lv
            Next
            Return Nothing
        End Function
#End Region

#Region "Proprietà"
        ''' <summary>Se True la lista mostra sempre l'ultimo messaggio.</summary>
        Public Property Autoscroll() As Boolean
            Get
                Return mAutoscroll
            End Get
            Set(ByVal value As Boolean)
                mAutoscroll = value
            End Set
        End Property

        ''' <summary>Se True i nuovi messaggi sono inseriti in cima alla lista.</summary>
        Public Property OrderInverted() As Boolean
            Get
                Return mOrderInverted
            End Get
            Set(ByVal value As Boolean)
                mOrderInverted = value
            End Set
        End Property

        ''' <summary>Come OrderInverted.</summary>
        Public Property OrdineLVInvertito() As Boolean
            Get
                Return mOrderInverted
            End Get
            Set(ByVal value As Boolean)
                mOrderInverted = value
            End Set
        End Property

        ''' <summary>Livelli scritti nel file.</summary>
        Public Property OpzioniLogFile() As OpzioniLog
            Get
                Return mOpzioniLogFile
            End Get
            Set(ByVal value As OpzioniLog)
                If value IsNot Nothing Then mOpzioniLogFile = value
            End Set
        End Property

        ''' <summary>Livelli mostrati nella lista.</summary>
        Public Property OpzioniLogLV() As OpzioniLog
            Get
                Return mOpzioniLogLV
            End Get
            Set(ByVal value As OpzioniLog)
                If value IsNot Nothing Then mOpzioniLogLV = value
            End Set
        End Property

        ''' <summary>Tutte le impostazioni, per salvarle con quelle del programma.</summary>
        Public Property Impostazioni() As ImpostazioniLog
            Get
                Return New ImpostazioniLog With {
                    .OpzioniLogFile = mOpzioniLogFile.Clone(),
                    .OpzioniLogLV = mOpzioniLogLV.Clone(),
                    .Autoscroll = mAutoscroll,
                    .OrdineLVInvertito = mOrderInverted}
            End Get
            Set(ByVal value As ImpostazioniLog)
                If value Is Nothing Then Return
                OpzioniLogFile = value.OpzioniLogFile
                OpzioniLogLV = value.OpzioniLogLV
                mAutoscroll = value.Autoscroll
                mOrderInverted = value.OrdineLVInvertito
            End Set
        End Property

        ''' <summary>File INI usato da SalvaImpostazioni e LeggiImpostazioni.</summary>
        Public Property FileINI() As String
            Get
                Return mFileINI
            End Get
            Set(ByVal value As String)
                mFileINI = value
            End Set
        End Property
#End Region

#Region "Scrittura"
        Public Sub WriteError(ByVal msg As String)
            Scrivi(msg, TipoLog.Errore)
        End Sub

        Public Sub WriteAvviso(ByVal msg As String)
            Scrivi(msg, TipoLog.Avviso)
        End Sub

        Public Sub WriteInfo(ByVal msg As String)
            Scrivi(msg, TipoLog.Info)
        End Sub

        Public Sub WriteDati(ByVal msg As String)
            Scrivi(msg, TipoLog.Dati)
        End Sub

        Public Sub WriteTrace(ByVal msg As String)
            Scrivi(msg, TipoLog.Trace)
        End Sub

        Public Sub WriteException(ByVal msg As String)
            Scrivi(msg, TipoLog.Exception)
        End Sub

        ''' <summary>Scrive un messaggio informativo.</summary>
        Public Sub Scrivi(ByVal msg As String)
            Scrivi(msg, TipoLog.Info)
        End Sub

        ''' <summary>
        ''' Scrive un messaggio del livello indicato nel file e nella lista, se le rispettive
        ''' opzioni lo abilitano. Errori ed eccezioni sono scritti subito nel file.
        ''' </summary>
        Public Sub Scrivi(ByVal msg As String, ByVal tipo As TipoLog)
            If msg Is Nothing Then msg = String.Empty
            Dim ora As DateTime = DateTime.Now
            If mOpzioniLogFile.Abilitato(tipo) AndAlso Not String.IsNullOrEmpty(mFile) Then
                SyncLock mLock
                    mBuffer.Add(String.Format("{0:yyyy-MM-dd HH:mm:ss.fff}{1}{2}{1}{3}", ora, ControlChars.Tab, nomeTipo(tipo), msg.Replace(ControlChars.CrLf, " ").Replace(ControlChars.Lf, " ")))
                End SyncLock
                If mBuffer.Count >= RIGHE_BUFFER OrElse tipo = TipoLog.Errore OrElse tipo = TipoLog.Exception Then Flush()
            End If
            If mLista IsNot Nothing AndAlso mOpzioniLogLV.Abilitato(tipo) Then
                aggiungiRiga(ora, tipo, msg)
            End If
        End Sub

        ''' <summary>Nome del livello (i sinonimi di TipoLog hanno lo stesso valore, e ToString ne sceglierebbe uno qualsiasi).</summary>
        Private Shared Function nomeTipo(ByVal tipo As TipoLog) As String
            Select Case tipo
                Case TipoLog.Errore : Return "Errore"
                Case TipoLog.Avviso : Return "Avviso"
                Case TipoLog.Info : Return "Info"
                Case TipoLog.Dati : Return "Dati"
                Case TipoLog.Trace : Return "Trace"
                Case Else : Return "Exception"
            End Select
        End Function

        ''' <summary>Scrive nel file i messaggi ancora in memoria.</summary>
        Public Sub Flush()
            Dim righe() As String
            SyncLock mLock
                If mBuffer.Count = 0 Then Return
                righe = mBuffer.ToArray()
                mBuffer.Clear()
                Try
                    Dim cartella As String = Path.GetDirectoryName(Path.GetFullPath(mFile))
                    If Not Directory.Exists(cartella) Then Directory.CreateDirectory(cartella)
                    IO.File.AppendAllText(mFile, String.Join(ControlChars.CrLf, righe) & ControlChars.CrLf, Encoding.UTF8)
                Catch ex As IOException
                    ' File occupato: le righe restano in memoria per il prossimo Flush.
                    mBuffer.InsertRange(0, righe)
                End Try
            End SyncLock
        End Sub

        ''' <summary>Svuota la lista dei messaggi.</summary>
        Public Sub Cancella()
            If mLista Is Nothing OrElse mLista.IsDisposed Then Return
            If mLista.InvokeRequired Then
                mLista.BeginInvoke(New MethodInvoker(AddressOf Cancella))
            Else
                mLista.Items.Clear()
            End If
        End Sub

        Private Sub aggiungiRiga(ByVal ora As DateTime, ByVal tipo As TipoLog, ByVal msg As String)
            If mLista.IsDisposed Then Return
            If mLista.InvokeRequired Then
                If mLista.IsHandleCreated Then mLista.BeginInvoke(New Action(Of DateTime, TipoLog, String)(AddressOf aggiungiRiga), ora, tipo, msg)
                Return
            End If
            Dim item As New ListViewItem(ora.ToString("G"))
            item.SubItems.Add(nomeTipo(tipo))
            item.SubItems.Add(msg)
            Select Case tipo
                Case TipoLog.Errore, TipoLog.Exception
                    item.ForeColor = Color.Red
                Case TipoLog.Avviso
                    item.ForeColor = Color.DarkOrange
                Case TipoLog.Dati, TipoLog.Trace
                    item.ForeColor = Color.Gray
            End Select
            mLista.BeginUpdate()
            Try
                If mOrderInverted Then
                    mLista.Items.Insert(0, item)
                    If mLista.Items.Count > RIGHE_LISTA Then mLista.Items.RemoveAt(mLista.Items.Count - 1)
                Else
                    mLista.Items.Add(item)
                    If mLista.Items.Count > RIGHE_LISTA Then mLista.Items.RemoveAt(0)
                End If
            Finally
                mLista.EndUpdate()
            End Try
            If mAutoscroll AndAlso mLista.Visible Then item.EnsureVisible()
        End Sub
#End Region

#Region "Impostazioni su file INI"
        ''' <summary>Salva le opzioni nella sezione "Log" del file FileINI.</summary>
        Public Sub SalvaImpostazioni()
            Dim ini As New Configurazione.INI(mFileINI)
            ini.LoadFile()
            ini.Sezione = SEZIONE_INI
            scriviOpzioni(ini, "File", mOpzioniLogFile)
            scriviOpzioni(ini, "LV", mOpzioniLogLV)
            ini.ScriviChiave("Autoscroll", mAutoscroll)
            ini.SaveFile()
        End Sub

        ''' <summary>Legge le opzioni dalla sezione "Log" del file FileINI; le chiavi mancanti restano come sono.</summary>
        Public Sub LeggiImpostazioni()
            Dim ini As New Configurazione.INI(mFileINI)
            ini.LoadFile()
            ini.Sezione = SEZIONE_INI
            leggiOpzioni(ini, "File", mOpzioniLogFile)
            leggiOpzioni(ini, "LV", mOpzioniLogLV)
            mAutoscroll = ini.LeggiChiave("Autoscroll", mAutoscroll)
        End Sub

        Private Shared Sub scriviOpzioni(ByVal ini As Configurazione.INI, ByVal prefisso As String, ByVal o As OpzioniLog)
            ini.ScriviChiave(prefisso & "Errore", o.Errore)
            ini.ScriviChiave(prefisso & "Avviso", o.Avviso)
            ini.ScriviChiave(prefisso & "Info", o.Info)
            ini.ScriviChiave(prefisso & "Exception", o.Exception)
            ini.ScriviChiave(prefisso & "Dati", o.Dati)
            ini.ScriviChiave(prefisso & "Trace", o.Trace)
        End Sub

        Private Shared Sub leggiOpzioni(ByVal ini As Configurazione.INI, ByVal prefisso As String, ByVal o As OpzioniLog)
            o.Errore = ini.LeggiChiave(prefisso & "Errore", o.Errore)
            o.Avviso = ini.LeggiChiave(prefisso & "Avviso", o.Avviso)
            o.Info = ini.LeggiChiave(prefisso & "Info", o.Info)
            o.Exception = ini.LeggiChiave(prefisso & "Exception", o.Exception)
            o.Dati = ini.LeggiChiave(prefisso & "Dati", o.Dati)
            o.Trace = ini.LeggiChiave(prefisso & "Trace", o.Trace)
        End Sub
#End Region

#Region "IDisposable"
        ''' <summary>Scrive i messaggi rimasti in memoria.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If mDisposed Then Return
            mDisposed = True
            Flush()
        End Sub
#End Region

    End Class

End Namespace
